''' <summary>
''' Wraps a WinForms DataGridView with helpers that size it from its rows and columns, copy arrays
''' into one column, colour cells, join cell values into delimited strings and write rows to an open
''' VB file number. The constructor sets the delimiter from getDelimiter, and setDelimiter can
''' replace it. The joining and writing methods read it when they run, so change it before calling
''' them. Cells are addressed as flex(column, row), even where parameters list the row first.
''' </summary>
Friend Class clsFlexGrid
    Private msDelimiter As String
    Private Sub Class_Initialize_Renamed()
        msDelimiter = getDelimiter()
    End Sub
    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub

    ''' <summary>
    ''' Adds up the Height of each row and then adds 3. For example, rows of 20, 20 and 22 give 65.
    ''' An empty grid runs no loop passes and gives 3.
    ''' </summary>
    Public Function CalcHeight(ByRef flgd As DataGridView) As Integer

        Dim iRow As Object
        CalcHeight = 0
        For iRow = 0 To CShort(flgd.RowCount - 1)
            CalcHeight = CalcHeight + flgd.Rows(iRow).Height
        Next


        CalcHeight = CalcHeight + 3
    End Function

    ''' <summary>
    ''' Adds up the Width of each column plus 3. For example, columns of 100 and 50 give 153.
    ''' </summary>
    Public Function CalcWidth(ByRef flgd As DataGridView) As Integer

        Dim iCol As Object
        CalcWidth = 0
        For iCol = 0 To CShort(flgd.ColumnCount - 1)
            CalcWidth = CalcWidth + flgd.Columns.Item(iCol).Width
        Next


        CalcWidth = CalcWidth + 3
    End Function

    ''' <summary>
    ''' The array index and the row index are the same. Rows iTop to iEnd of column iCol take
    ''' sStr(iTop) to sStr(iEnd), so both the array and the grid must reach iEnd. If iTop is greater
    ''' than iEnd, nothing is written.
    ''' </summary>
    Public Sub strAry2Flex(ByRef flex As DataGridView, ByRef sStr() As String, ByRef iCol As Short, ByRef iTop As Short, ByRef iEnd As Short)

        Dim i As Short
        With flex
            For i = iTop To iEnd
                flex(iCol, i).Value = sStr(i)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Follows the same index pattern as strAry2Flex, with Integer values.
    ''' </summary>
    Public Sub longAry2Flex(ByRef flex As DataGridView, ByRef lValue() As Integer, ByRef iCol As Short, ByRef iTop As Short, ByRef iEnd As Short)

        Dim i As Short
        With flex
            For i = iTop To iEnd
                flex(iCol, i).Value = lValue(i)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Follows the same index pattern as strAry2Flex, with Double values.
    ''' </summary>
    Public Sub dblAry2Flex(ByRef flex As DataGridView, ByRef dValue() As Double, ByRef iCol As Short, ByRef iTop As Short, ByRef iEnd As Short)

        Dim i As Short
        With flex
            For i = iTop To iEnd
                flex(iCol, i).Value = dValue(i)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Sets the selection colour as well as the back colour, so the colour still shows while the
    ''' cell is selected. lColor is an OLE colour value.
    ''' </summary>
    Public Sub setFlxCellColor(ByRef flex As DataGridView, ByRef iRow As Short, ByRef iCol As Short, ByRef lColor As Integer)
        flex(iCol, iRow).Style.BackColor = System.Drawing.ColorTranslator.FromOle(lColor)
        flex(iCol, iRow).Style.SelectionBackColor = System.Drawing.ColorTranslator.FromOle(lColor)
    End Sub

    ''' <summary>
    ''' Returns the back colour as an OLE integer, the inverse of setFlxCellColor.
    ''' </summary>
    Public Function getFlxCellColor(ByRef flex As DataGridView, ByRef iRow As Short, ByRef iCol As Short) As Integer

        getFlxCellColor = System.Drawing.ColorTranslator.ToOle(flex(iCol, iRow).Style.BackColor)
    End Function

    ''' <summary>
    ''' Starts at row 1, so row 0 is never counted. An integer If counts any nonzero OLE value, so a
    ''' colour whose OLE value is 0, such as black, is not counted.
    ''' </summary>
    Public Function getFlxColorRows(ByRef flex As DataGridView, ByRef iCol As Short) As Integer

        Dim i, iCnt As Short
        For i = 1 To flex.RowCount - 1
            If System.Drawing.ColorTranslator.ToOle(flex(iCol, i).Style.BackColor) Then
                iCnt = iCnt + 1
            End If
        Next
        getFlxColorRows = iCnt
    End Function

    ''' <summary>
    ''' Any non-Nothing Value counts, whatever its type.
    ''' </summary>
    Public Function existCellPicture(ByRef flex As DataGridView, ByRef iRow As Short, ByRef iCol As Short) As Boolean

        existCellPicture = False
        If Not IsNothing(flex(iCol, iRow).Value) Then
            existCellPicture = True
        End If

    End Function

    ''' <summary>
    ''' Walks down column iCol. The delimiter goes after every value, including the last, so "a" and
    ''' "b" with "," give "a,b,". A Nothing value adds an empty string.
    ''' </summary>
    Public Function getRowAry2Str(ByRef flex As DataGridView, ByRef iCol As Short, ByRef iTop As Short, ByRef iEnd As Short) As String

        Dim i As Short
        getRowAry2Str = ""
        With flex
            For i = iTop To iEnd
                getRowAry2Str = getRowAry2Str & flex(iCol, i).Value & msDelimiter
            Next
        End With

        Return getRowAry2Str
    End Function

    ''' <summary>
    ''' Walks across row iRow over columns iTop to iEnd, with the same trailing delimiter.
    ''' </summary>
    Public Function getColAry2Str(ByRef flex As DataGridView, ByRef iRow As Short, ByRef iTop As Short, ByRef iEnd As Short) As String


        Dim i As Short
        getColAry2Str = ""
        With flex
            For i = iTop To iEnd
                getColAry2Str = getColAry2Str & flex(i, iRow).Value & msDelimiter
            Next
        End With

        Return getColAry2Str
    End Function

    ''' <summary>
    ''' Gives one element per row, with every column joined and a trailing delimiter plus vbNewLine.
    ''' A grid with no rows gives an empty array.
    ''' </summary>
    Public Function getFlex2Strs(ByRef flex As DataGridView) As String()

        Dim i As Short
        Dim sStr(flex.RowCount - 1) As String
        For i = 0 To flex.RowCount - 1
            sStr(i) = getColAry2Str(flex, i, 0, flex.ColumnCount - 1) & vbNewLine
        Next

        getFlex2Strs = sStr
    End Function

    ''' <summary>
    ''' Writes only grids of 2, 10 or 13 columns. With "," it uses WriteLine, which quotes strings
    ''' and separates values with commas. Any other delimiter uses PrintLine with plain
    ''' concatenation. fno must be a file already opened for output.
    ''' </summary>
    Public Sub WriteFlexGrid2Csv(ByVal fno As Short, ByRef fg As DataGridView)

        Dim ColNum As Short = fg.ColumnCount - 1
        Dim RowNum As Short = fg.RowCount - 1
        Dim r As Short
        For r = 0 To RowNum
            Select Case ColNum
                Case 1
                    If msDelimiter = "," Then
                        WriteLine(fno, fg(0, r).Value, fg(1, r).Value)
                    Else
                        PrintLine(fno, fg(0, r).Value & msDelimiter & fg(1, r).Value)
                    End If
                Case 9
                    If msDelimiter = "," Then
                        WriteLine(fno, fg(0, r).Value, fg(1, r).Value, fg(2, r).Value, fg(3, r).Value, fg(4, r).Value, fg(5, r).Value, fg(6, r).Value, fg(7, r).Value, fg(8, r).Value, fg(9, r).Value)
                    Else
                        PrintLine(fno, fg(0, r).Value & msDelimiter & fg(1, r).Value & msDelimiter & fg(2, r).Value & msDelimiter & fg(3, r).Value & msDelimiter & fg(4, r).Value & msDelimiter & fg(5, r).Value & msDelimiter & fg(6, r).Value & msDelimiter & fg(7, r).Value & msDelimiter & fg(8, r).Value & msDelimiter & fg(9, r).Value)
                    End If
                Case 12
                    If msDelimiter = "," Then
                        WriteLine(fno, fg(0, r).Value, fg(1, r).Value, fg(2, r).Value, fg(3, r).Value, fg(4, r).Value, fg(5, r).Value, fg(6, r).Value, fg(7, r).Value, fg(8, r).Value, fg(9, r).Value, fg(10, r).Value, fg(11, r).Value, fg(12, r).Value)
                    Else
                        PrintLine(fno, fg(0, r).Value & msDelimiter & fg(1, r).Value & msDelimiter & fg(2, r).Value & msDelimiter & fg(3, r).Value & msDelimiter & fg(4, r).Value & msDelimiter & fg(5, r).Value & msDelimiter & fg(6, r).Value & msDelimiter & fg(7, r).Value & msDelimiter & fg(8, r).Value & msDelimiter & fg(9, r).Value & msDelimiter & fg(10, r).Value & msDelimiter & fg(11, r).Value & msDelimiter & fg(12, r).Value)
                    End If
                Case Else
                    ' Shows this once per row, and nothing is written for that row.
                    MsgBox("COL num nothing(" & ColNum & ")")
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Writes columns 0 to 3 and 5 to 8, skipping column 4, so the grid needs at least 9 columns.
    ''' It always uses PrintLine, even when the delimiter is ",".
    ''' </summary>
    Public Sub WriteParaFlexGrid2Csv(ByVal fno As Short, ByRef fg As DataGridView)

        Dim RowNum As Short = fg.RowCount - 1
        Dim r As Short
        For r = 0 To RowNum
            PrintLine(fno, fg(0, r).Value & msDelimiter & fg(1, r).Value & msDelimiter & fg(2, r).Value & msDelimiter & fg(3, r).Value & msDelimiter & fg(5, r).Value & msDelimiter & fg(6, r).Value & msDelimiter & fg(7, r).Value & msDelimiter & fg(8, r).Value)
        Next

    End Sub

    ''' <summary>
    ''' Affects only calls made afterwards. The function returns no value.
    ''' </summary>
    Public Function setDelimiter(ByVal sStr As String)
        msDelimiter = sStr
    End Function
End Class
