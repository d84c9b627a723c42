' Drives Excel through COM interop: it starts an Excel instance, adds a workbook, copies
' DataGridView contents and two-dimensional arrays into cell ranges, and builds and styles a
' scatter chart over a range. The xlApp field is shared by all members; CreateBook, CreateSheet
' and CreateBook2 each start a fresh instance and overwrite it, and VisibleEnb, Write3FlexGrid and
' EndApp act on whichever instance was started last. The range writers and writeGraph2 take a
' start address and compute the far corner with getShiftCell.
Imports Microsoft.Office.Interop

Friend Class clsWriteExcel
    Dim xlApp As excel.Application

    ''' <summary>
    ''' The first sheet is renamed and then fetched again by its new name; clearing xlBook only
    ''' drops the local reference, while the workbook stays open in xlApp, hidden until something
    ''' sets Visible.
    ''' </summary>
    Public Function CreateBook(ByRef sSheetName As String) As excel.Worksheet
        Dim xlBook As excel.Workbook
        Dim xlSheet2 As excel.Worksheet

        xlApp = CreateObject("excel.Application")

        xlBook = xlApp.Workbooks.Add()
        xlBook.Sheets(1).Name = sSheetName

        xlSheet2 = xlBook.Worksheets(sSheetName)
        xlBook = Nothing

        CreateBook = xlSheet2

    End Function


    Public Function CreateSheet(ByRef sSheetName As String) As excel.Worksheet
        Dim xlBook As excel.Workbook
        Dim xlSheet2 As excel.Worksheet

        ' Same steps as CreateBook, but a failing step is skipped, so if the rename fails the name
        ' lookup fails too and Nothing is returned.
        On Error Resume Next

        xlApp = CreateObject("excel.Application")

        xlBook = xlApp.Workbooks.Add()
        xlBook.Sheets(1).Name = sSheetName

        xlSheet2 = xlBook.Worksheets(sSheetName)
        xlBook = Nothing

        CreateSheet = xlSheet2

    End Function

    ''' <summary>
    ''' Builds one new book, then writes each grid whose start cell is non-empty, so a grid paired
    ''' with "" is never touched; columns are autofitted only after all writes so widths reflect
    ''' every grid, and Excel is shown last.
    ''' </summary>
    Public Sub Write3FlexGrid(ByRef sSheetName As String, ByRef flx1 As DataGridView, ByRef flx2 As DataGridView, ByRef flx3 As DataGridView, ByRef sStartCell1 As String, ByRef sStartCell2 As String, ByRef sStartCell3 As String)
        Dim xlSheet As excel.Worksheet

        xlSheet = CreateBook(sSheetName)
        If sStartCell1 <> "" Then
            WriteFlexGrid2Excel(xlSheet, flx1, sStartCell1)
            WriteFlexGrid2Line(xlSheet, flx1, sStartCell1)
        End If
        If sStartCell2 <> "" Then
            WriteFlexGrid2Excel(xlSheet, flx2, sStartCell2)
            WriteFlexGrid2Line(xlSheet, flx2, sStartCell2)
        End If
        If sStartCell3 <> "" Then
            WriteFlexGrid2Excel(xlSheet, flx3, sStartCell3)
            WriteFlexGrid2Line(xlSheet, flx3, sStartCell3)
        End If
        FitCols(xlSheet)
        xlApp.Visible = True
    End Sub


    Public Sub FitCols(ByRef xlSheet As excel.Worksheet)
        ' A:IV covers the first 256 columns; FitColsB below leaves column A at its current width.
        xlSheet.Columns("A:IV").EntireColumn.AutoFit()
    End Sub
    Public Sub FitColsB(ByRef xlSheet As excel.Worksheet)
        xlSheet.Columns("B:IV").EntireColumn.AutoFit()
    End Sub


    Public Sub WriteFlexGrid2Line(ByRef xlSheet As excel.Worksheet, ByRef fg As DataGridView, ByRef sCell As String)
        Dim sUpper As String, sLower As String, sL As String, lRan As Integer

    End Sub

    Public Sub WriteFlexGrid2Excel(ByRef xlSheet As excel.Worksheet, ByRef fg As DataGridView, ByRef sCell As String)
        Dim r As Short, c As Short
        Dim xlRange As excel.Range
        Dim iLastCol As Short, iLastRow As Short, iCount As Short
        xlRange = xlSheet.Range(sCell)


        iLastCol = fg.ColumnCount - 1
        iLastRow = fg.RowCount - 1


        ' Offsets are relative to sCell and DataGridView.Item takes column then row, so from "B2"
        ' the cell at column 1, row 2 lands in C4. A column whose first cell is an image cell is
        ' skipped whole but keeps its place, leaving an empty sheet column; the RowCount guard
        ' avoids reading row 0 of an empty grid.
        For c = 0 To iLastCol
            If iLastRow >= 0 AndAlso TypeOf fg.Item(c, 0) Is DataGridViewImageCell Then Continue For

            For r = 0 To iLastRow
                xlRange.Offset(r, c).Value = fg.Item(c, r).Value
            Next r
        Next c

        xlRange = Nothing



    End Sub

    Public Sub writeRangeLng(ByRef xlSheet As excel.Worksheet, ByRef lAry(,) As Integer, ByRef sCellStart As String)
        Dim sCell As String
        ' The second dimension runs across columns and the first down rows: a 0-based 3 by 4 array
        ' from "A1" gives "D3", so A1:D3 receives the whole array in one assignment.
        sCell = getShiftCell(sCellStart, UBound(lAry, 2), UBound(lAry, 1))
        xlSheet.Range(sCellStart + ":" + sCell).Value = (lAry)
    End Sub
    Public Sub writeRowLng(ByRef xlSheet As excel.Worksheet, ByRef lAry(,) As Integer, ByRef sCellStart As String, ByVal iNum As Integer)
        Dim sCell As String
        ' Only the row is shifted, so the target is one column of iNum + 1 cells starting at
        ' sCellStart.
        sCell = getShiftCell(sCellStart, 0, iNum)
        xlSheet.Range(sCellStart + ":" + sCell).Value = (lAry)
    End Sub
    Public Sub writeRangeDbl(ByRef xlSheet As excel.Worksheet, ByRef dAry(,) As Double, ByRef sCellStart As String)
        Dim sCell As String
        sCell = getShiftCell(sCellStart, UBound(dAry, 2), UBound(dAry, 1))
        xlSheet.Range(sCellStart + ":" + sCell).Value = (dAry)
    End Sub
    Public Sub writeRowDbl(ByRef xlSheet As excel.Worksheet, ByRef dAry(,) As Double, ByRef sCellStart As String, ByVal iNum As Integer)
        Dim sCell As String
        sCell = getShiftCell(sCellStart, 0, iNum)
        xlSheet.Range(sCellStart + ":" + sCell).Value = (dAry)
    End Sub

    Public Sub writeRangeStr(ByRef xlSheet As excel.Worksheet, ByRef sAry(,) As String, ByRef sCellStart As String)
        Dim sCell As String
        sCell = getShiftCell(sCellStart, UBound(sAry, 2), UBound(sAry, 1))
        xlSheet.Range(sCellStart + ":" + sCell).Value = (sAry)
    End Sub
    Public Sub VisibleEnb()
        ' Ignores the error raised when no Create call has set xlApp yet.
        On Error Resume Next
        xlApp.Visible = True
    End Sub
    Public Sub EndApp()
        ' Only releases this object's reference; no Quit is called, so a shown Excel window stays
        ' open.
        xlApp = Nothing
    End Sub

    Public Function writeGraph2(ByRef exl As excel.Worksheet, ByRef sCellStart As String, ByRef lRowWidth As Integer, ByRef lColWidth As Integer, ByVal sTimeLabel As String, ByVal sTime As String) As excel.ChartObject
        Dim xlChart, xlAxis, xlSeries, xlLineDropLine As Object
        Dim xlBorders, xlAxisTitle, xlTitle, xlPointsLabel As Object
        Dim sCellEnd As String

        xlChart = exl.ChartObjects().Add(10, 100, 600, 330)
        ' lRowWidth is passed as the column shift and lColWidth as the row shift, so "A1" with 2
        ' and 100 spans A1:C101.
        sCellEnd = getShiftCell(sCellStart, lRowWidth, lColWidth)
        sCellEnd = sCellStart + ":" + sCellEnd


        exl.Range(sCellEnd).Select()

        With xlChart.Chart
            .ChartType = excel.XlChartType.xlXYScatterSmoothNoMarkers
            ' Plotting by columns builds the series from the range's columns; writeGraphLineSet
            ' and writeGraphSmoothSet address them by their 1-based position.
            .SetSourceData(Source:=exl.Range(sCellEnd), PlotBy:=excel.XlRowCol.xlColumns)
            .HasTitle = True
            .ChartTitle.Text = "Graph"

            .Axes(excel.XlAxisType.xlCategory, excel.XlAxisGroup.xlPrimary).HasTitle = True

            ' An empty sTimeLabel falls back to sTime for the X-axis title.
            If sTimeLabel = "" Then
                .Axes(excel.XlAxisType.xlCategory, excel.XlAxisGroup.xlPrimary).AxisTitle.Characters.Text = sTime
            Else
                .Axes(excel.XlAxisType.xlCategory, excel.XlAxisGroup.xlPrimary).AxisTitle.Characters.Text = sTimeLabel
            End If

            .Axes(excel.XlAxisType.xlValue).MajorGridlines.Border.LineStyle = excel.XlLineStyle.xlDot
            .Axes(excel.XlAxisType.xlValue).MajorGridlines.Border.Weight = excel.XlBorderWeight.xlHairline


            .PlotArea.Interior.ColorIndex = excel.XlConstants.xlNone

        End With

        writeGraph2 = xlChart
        xlChart = Nothing

    End Function

    Public Sub writeGraphLineSet(ByRef xlChart As excel.ChartObject, ByRef lColor() As Integer, ByRef lWeight() As Integer)
        On Error Resume Next
        Dim i As Short

        With xlChart.Chart
            ' SeriesCollection is 1-based, hence i + 1; colors and weights run in separate loops
            ' so the arrays may differ in length, and entries beyond the chart's series count fail
            ' silently.
            For i = 0 To UBound(lColor)
                .SeriesCollection(i + 1).Border.Color = lColor(i)
                .SeriesCollection(i + 1).MarkerStyle = excel.XlConstants.xlNone
            Next i
            For i = 0 To UBound(lWeight)
                .SeriesCollection(i + 1).Border.Weight = lWeight(i)
            Next i
        End With
        On Error GoTo 0
    End Sub
    Public Sub writeGraphSmoothSet(ByRef xlChart As excel.ChartObject, ByRef bSmooth() As Boolean)
        On Error Resume Next
        Dim i As Short

        With xlChart.Chart
            For i = 0 To UBound(bSmooth)
                ' Series n takes bSmooth(n - 1); extra entries are skipped by the error handler,
                ' which is switched off again after the loop.
                .SeriesCollection(i + 1).Smooth = bSmooth(i)
            Next i
        End With
        On Error GoTo 0
    End Sub

    Public Function CreateBook2() As excel.Workbook
        Dim xlBook As excel.Workbook

        xlApp = CreateObject("excel.Application")

        xlBook = xlApp.Workbooks.Add()
        ' Unlike CreateBook, no sheet is renamed, and the instance stays hidden until VisibleEnb
        ' is called.
        CreateBook2 = xlBook

    End Function

    Private Function getShiftCell(ByRef sCellStart As String, ByRef lColShift As Integer, ByRef lRowShift As Integer) As String
        Dim lRow As Integer, sCol As String, sRow As Integer

        ' lColShift moves the column letter and lRowShift the row number, so "B3" shifted by 2 and
        ' 4 gives "D7". The start cell needs a single column letter, and the shifted letter must
        ' stay within A to Z.
        lRow = CInt(Mid$(sCellStart, 2)) + lRowShift
        sCol = Left$(sCellStart, 1)
        getShiftCell = Chr(Asc(sCol) + lColShift) & CStr(lRow)

    End Function
End Class
