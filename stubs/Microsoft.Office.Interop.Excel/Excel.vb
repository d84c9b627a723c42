' Stand-in for Microsoft.Office.Interop.Excel (Excel is a Windows host program, not available
' here). Plain: workbooks, sheet cells and charts are kept in memory. When the application is
' shown (Application.Visible = True) every sheet of its workbooks is written as tab-separated text
' to <temp>/HybridWinExcel/Book<n>_<sheet name>.tsv, its charts as "#chart"/"#axis"/"#plotarea"/
' "#series" lines after the cells, and the path is printed with Console.WriteLine, so a result can
' be read. Only the types, members and enum values the program uses.
Option Strict On
Imports System.Globalization
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlChartType
        xlXYScatterSmoothNoMarkers = 73
    End Enum

    Public Enum XlRowCol
        xlColumns = 2
    End Enum

    Public Enum XlAxisType
        xlCategory = 1
        xlValue = 2
    End Enum

    Public Enum XlAxisGroup
        xlPrimary = 1
    End Enum

    Public Enum XlLineStyle
        xlDot = -4118
    End Enum

    Public Enum XlBorderWeight
        xlHairline = 1
    End Enum

    Public Enum XlConstants
        xlNone = -4142
    End Enum

    ''' <summary>The Excel global object. The program only creates one (UpgradeSupport) and uses
    ''' none of its members.</summary>
    Public Class [Global]
    End Class

    ''' <summary>One Excel instance: its workbooks, written out when it is made visible.</summary>
    <ProgId("Excel.Application")>
    Public Class Application
        Private ReadOnly _workbooks As New Workbooks()
        Private _visible As Boolean

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return _workbooks
            End Get
        End Property

        ''' <summary>Setting True "shows" the workbooks: each sheet is written to its TSV file.</summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If value Then
                    For Each book As Workbook In _workbooks.Items
                        book.WriteFiles()
                    Next
                End If
            End Set
        End Property
    End Class

    Public Class Workbooks
        Friend ReadOnly Items As New List(Of Workbook)()

        ''' <summary>A new workbook with one sheet, "Sheet1".</summary>
        Public Function Add() As Workbook
            Dim book As New Workbook()
            Items.Add(book)
            Return book
        End Function
    End Class

    Public Class Workbook
        ' Books are numbered through the whole process (each CreateObject starts a new "Excel"),
        ' so files of different books never share a name.
        Private Shared _lastNumber As Integer
        Friend ReadOnly Number As Integer
        Private ReadOnly _sheets As Sheets

        Friend Sub New()
            Number = Threading.Interlocked.Increment(_lastNumber)
            _sheets = New Sheets(Me)
        End Sub

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return _sheets
            End Get
        End Property

        Public ReadOnly Property Sheets As Sheets
            Get
                Return _sheets
            End Get
        End Property

        ''' <summary>Writes every sheet to TSV files and prints their paths.</summary>
        Friend Sub WriteFiles()
            Dim folder As String = Path.Combine(Path.GetTempPath(), "HybridWinExcel")
            Directory.CreateDirectory(folder)
            For Each sheet As Worksheet In _sheets.Items
                Dim fileName As String = "Book" & Number & "_" & sheet.Name & ".tsv"
                For Each ch As Char In Path.GetInvalidFileNameChars()
                    fileName = fileName.Replace(ch, "_"c)
                Next
                Dim filePath As String = Path.Combine(folder, fileName)
                sheet.WriteTsv(filePath)
                Console.WriteLine("Excel stand-in wrote " & filePath)
            Next
        End Sub
    End Class

    ''' <summary>The sheets of a workbook, in tab order; Item takes a 1-based number or a name.</summary>
    Public Class Sheets
        Friend ReadOnly Items As New List(Of Worksheet)()
        Private ReadOnly _book As Workbook
        Private _active As Worksheet
        Private _created As Integer

        Friend Sub New(book As Workbook)
            _book = book
            _active = Add()
        End Sub

        Default Public ReadOnly Property Item(Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then
                    For Each sheet As Worksheet In Items
                        If String.Equals(sheet.Name, CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return sheet
                    Next
                    Throw New ArgumentException("No sheet named """ & CStr(Index) & """.")
                End If
                Dim n As Integer = Convert.ToInt32(Index, CultureInfo.InvariantCulture)
                If n < 1 OrElse n > Items.Count Then Throw New ArgumentOutOfRangeException("Index", "No sheet number " & n & ".")
                Return Items(n - 1)
            End Get
        End Property

        ''' <summary>A new sheet "Sheet<n>", put before the active sheet and made active.</summary>
        Public Function Add() As Worksheet
            _created += 1
            Dim name As String = "Sheet" & _created
            Do While IsNameTaken(name, Nothing)
                _created += 1
                name = "Sheet" & _created
            Loop
            Dim sheet As New Worksheet(Me, name)
            If _active Is Nothing Then
                Items.Add(sheet)
            Else
                Items.Insert(Items.IndexOf(_active), sheet)
            End If
            _active = sheet
            Return sheet
        End Function

        Friend Function IsNameTaken(name As String, except As Worksheet) As Boolean
            For Each sheet As Worksheet In Items
                If sheet IsNot except AndAlso String.Equals(sheet.Name, name, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
            Return False
        End Function
    End Class

    Public Class Worksheet
        Friend Const MaxRows As Integer = 1048576
        Friend Const MaxColumns As Integer = 16384

        Private ReadOnly _sheets As Sheets
        Private _name As String
        ' Cell values by row * 32768 + column; an empty cell has no entry.
        Private ReadOnly _cells As New Dictionary(Of Long, Object)()
        Private ReadOnly _chartObjects As New ChartObjects()

        Friend Sub New(sheets As Sheets, name As String)
            _sheets = sheets
            _name = name
        End Sub

        ''' <summary>The sheet name; Excel's rules apply: 1 to 31 characters, none of \ / ? * [ ] :,
        ''' no apostrophe at either end, not the name of another sheet in the book.</summary>
        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                If value Is Nothing OrElse value.Length = 0 OrElse value.Length > 31 _
                   OrElse value.IndexOfAny("\/?*[]:".ToCharArray()) >= 0 _
                   OrElse value.StartsWith("'") OrElse value.EndsWith("'") Then
                    Throw New ArgumentException("""" & value & """ is not a valid sheet name.")
                End If
                If _sheets.IsNameTaken(value, Me) Then Throw New ArgumentException("The sheet name """ & value & """ is already taken.")
                _name = value
            End Set
        End Property

        ''' <summary>A range by address: "A1", "B2:D5", "$A$1", "A:IV".</summary>
        Public ReadOnly Property Range(Address As String) As Range
            Get
                Return Excel.Range.Parse(Me, Address)
            End Get
        End Property

        ''' <summary>Whole columns by address, e.g. "A:IV".</summary>
        Public ReadOnly Property Columns(Address As String) As Range
            Get
                Return Excel.Range.Parse(Me, Address).EntireColumn
            End Get
        End Property

        Public Function ChartObjects() As ChartObjects
            Return _chartObjects
        End Function

        Friend Function GetCell(row As Integer, column As Integer) As Object
            Dim value As Object = Nothing
            _cells.TryGetValue(CLng(row) * 32768L + column, value)
            Return value
        End Function

        ''' <summary>Nothing, DBNull and "" leave the cell empty.</summary>
        Friend Sub SetCell(row As Integer, column As Integer, value As Object)
            Dim key As Long = CLng(row) * 32768L + column
            If value Is Nothing OrElse TypeOf value Is DBNull OrElse (TypeOf value Is String AndAlso CStr(value).Length = 0) Then
                _cells.Remove(key)
            Else
                _cells(key) = value
            End If
        End Sub

        ''' <summary>The text a cell shows: numbers in invariant culture, TRUE/FALSE, and tabs and line
        ''' breaks turned into spaces so that one row stays one line.</summary>
        Friend Shared Function CellText(value As Object) As String
            Dim s As String
            If value Is Nothing Then
                s = ""
            ElseIf TypeOf value Is Boolean Then
                s = If(CBool(value), "TRUE", "FALSE")
            ElseIf TypeOf value Is IFormattable Then
                s = DirectCast(value, IFormattable).ToString(Nothing, CultureInfo.InvariantCulture)
            Else
                s = value.ToString()
            End If
            Return s.Replace(vbCrLf, " ").Replace(vbCr, " ").Replace(vbLf, " ").Replace(vbTab, " ")
        End Function

        ''' <summary>Rows 1 to the last used row, columns 1 to the last used column, then the charts.</summary>
        Friend Sub WriteTsv(filePath As String)
            Dim lastRow As Integer = 0, lastColumn As Integer = 0
            For Each key As Long In _cells.Keys
                lastRow = Math.Max(lastRow, CInt(key \ 32768L))
                lastColumn = Math.Max(lastColumn, CInt(key Mod 32768L))
            Next
            Using w As New StreamWriter(filePath, False, New UTF8Encoding(False))
                Dim line As New StringBuilder()
                For r As Integer = 1 To lastRow
                    line.Length = 0
                    For c As Integer = 1 To lastColumn
                        If c > 1 Then line.Append(vbTab)
                        line.Append(CellText(GetCell(r, c)))
                    Next
                    w.WriteLine(line.ToString())
                Next
                For Each co As ChartObject In _chartObjects.Items
                    For Each chartLine As String In co.Describe()
                        w.WriteLine(chartLine)
                    Next
                Next
            End Using
        End Sub
    End Class

    ''' <summary>A rectangle of cells on a sheet (rows and columns 1-based).</summary>
    Public Class Range
        Friend ReadOnly Sheet As Worksheet
        Friend ReadOnly Row1, Column1, Row2, Column2 As Integer

        Friend Sub New(sheet As Worksheet, row1 As Integer, column1 As Integer, row2 As Integer, column2 As Integer)
            Me.Sheet = sheet
            Me.Row1 = Math.Min(row1, row2) : Me.Row2 = Math.Max(row1, row2)
            Me.Column1 = Math.Min(column1, column2) : Me.Column2 = Math.Max(column1, column2)
            If Me.Row1 < 1 OrElse Me.Column1 < 1 OrElse Me.Row2 > Worksheet.MaxRows OrElse Me.Column2 > Worksheet.MaxColumns Then
                Throw New ArgumentException("The range lies outside the sheet.")
            End If
        End Sub

        Friend Shared Function Parse(sheet As Worksheet, address As String) As Range
            Dim parts() As String = address.Replace("$", "").Trim().Split(":"c)
            If parts.Length > 2 Then Throw New ArgumentException("Bad range address """ & address & """.")
            Dim r1, c1, r2, c2 As Integer
            ParseCell(parts(0), r1, c1)
            If parts.Length = 2 Then ParseCell(parts(1), r2, c2) Else r2 = r1 : c2 = c1
            If (r1 = 0) <> (r2 = 0) OrElse c1 = 0 OrElse c2 = 0 Then Throw New ArgumentException("Bad range address """ & address & """.")
            If r1 = 0 Then r1 = 1 : r2 = Worksheet.MaxRows ' whole columns, "A:IV"
            Return New Range(sheet, r1, c1, r2, c2)
        End Function

        ' "B12" gives row 12, column 2; a bare column "IV" gives row 0. Anything else gives column 0.
        Private Shared Sub ParseCell(text As String, ByRef row As Integer, ByRef column As Integer)
            Dim i As Integer = 0
            column = 0 : row = 0
            Do While i < text.Length AndAlso Char.IsLetter(text(i)) AndAlso AscW(text(i)) < 128
                column = column * 26 + (AscW(Char.ToUpperInvariant(text(i))) - AscW("A"c) + 1)
                If column > Worksheet.MaxColumns Then column = 0 : Return
                i += 1
            Loop
            If i = 0 Then Return
            If i < text.Length AndAlso Not Integer.TryParse(text.Substring(i), NumberStyles.None, CultureInfo.InvariantCulture, row) Then column = 0
            If i < text.Length AndAlso row = 0 Then column = 0
        End Sub

        Friend Shared Function ColumnName(column As Integer) As String
            Dim s As String = ""
            Do While column > 0
                s = ChrW(AscW("A"c) + (column - 1) Mod 26) & s
                column = (column - 1) \ 26
            Loop
            Return s
        End Function

        ''' <summary>The address as text, e.g. "A13:E264" (used in the TSV chart lines).</summary>
        Friend Function AddressText() As String
            Dim first As String = ColumnName(Column1) & Row1
            If Row1 = Row2 AndAlso Column1 = Column2 Then Return first
            Return first & ":" & ColumnName(Column2) & Row2
        End Function

        Public ReadOnly Property Offset(Optional RowOffset As Integer = 0, Optional ColumnOffset As Integer = 0) As Range
            Get
                Return New Range(Sheet, Row1 + RowOffset, Column1 + ColumnOffset, Row2 + RowOffset, Column2 + ColumnOffset)
            End Get
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(Sheet, 1, Column1, Worksheet.MaxRows, Column2)
            End Get
        End Property

        ''' <summary>One cell: its value. Several: a 2-D array (1-based) of them. Set: a 2-D array
        ''' (any lower bounds) fills the range from its first element, cells beyond the array get
        ''' "#N/A" and array elements beyond the range are dropped; any other value goes into every
        ''' cell.</summary>
        Public Property Value As Object
            Get
                If Row1 = Row2 AndAlso Column1 = Column2 Then Return Sheet.GetCell(Row1, Column1)
                Dim result As Array = Array.CreateInstance(GetType(Object), New Integer() {Row2 - Row1 + 1, Column2 - Column1 + 1}, New Integer() {1, 1})
                For r As Integer = Row1 To Row2
                    For c As Integer = Column1 To Column2
                        result.SetValue(Sheet.GetCell(r, c), r - Row1 + 1, c - Column1 + 1)
                    Next
                Next
                Return result
            End Get
            Set(value As Object)
                Dim values As Array = TryCast(value, Array)
                If values IsNot Nothing AndAlso values.Rank <> 2 Then Throw New ArgumentException("Only 2-D arrays can be put in a range.")
                For r As Integer = Row1 To Row2
                    For c As Integer = Column1 To Column2
                        If values Is Nothing Then
                            Sheet.SetCell(r, c, value)
                        Else
                            Dim i As Integer = values.GetLowerBound(0) + r - Row1
                            Dim j As Integer = values.GetLowerBound(1) + c - Column1
                            If i <= values.GetUpperBound(0) AndAlso j <= values.GetUpperBound(1) Then
                                Sheet.SetCell(r, c, values.GetValue(i, j))
                            Else
                                Sheet.SetCell(r, c, "#N/A")
                            End If
                        End If
                    Next
                Next
            End Set
        End Property

        ''' <summary>Column widths are not kept (a TSV file has none), so there is nothing to fit.</summary>
        Public Sub AutoFit()
        End Sub

        ''' <summary>There is no window and no selection here; selecting changes nothing.</summary>
        Public Sub [Select]()
        End Sub
    End Class

    Public Class ChartObjects
        Friend ReadOnly Items As New List(Of ChartObject)()

        ''' <summary>A new, empty embedded chart at the given place (points).</summary>
        Public Function Add(Left As Double, Top As Double, Width As Double, Height As Double) As ChartObject
            Dim co As New ChartObject(Left, Top, Width, Height)
            Items.Add(co)
            Return co
        End Function
    End Class

    Public Class ChartObject
        Private ReadOnly _left, _top, _width, _height As Double
        Private ReadOnly _chart As New Chart()

        Friend Sub New(left As Double, top As Double, width As Double, height As Double)
            _left = left : _top = top : _width = width : _height = height
        End Sub

        Public ReadOnly Property Chart As Chart
            Get
                Return _chart
            End Get
        End Property

        Friend Function Describe() As List(Of String)
            Return _chart.Describe(String.Format(CultureInfo.InvariantCulture, "left={0}" & vbTab & "top={1}" & vbTab & "width={2}" & vbTab & "height={3}", _left, _top, _width, _height))
        End Function
    End Class

    ''' <summary>A chart: its settings and source range. Style values left Nothing are Excel's
    ''' automatic choice and are written as "auto".</summary>
    Public Class Chart
        Private _source As Range
        Private _plotBy As XlRowCol = XlRowCol.xlColumns
        Private ReadOnly _title As New ChartTitle()
        Private ReadOnly _axes As New List(Of Axis)()
        Private ReadOnly _plotArea As New PlotArea()
        Private ReadOnly _series As New List(Of Series)()

        Public Property ChartType As XlChartType
        Public Property HasTitle As Boolean

        Public ReadOnly Property ChartTitle As ChartTitle
            Get
                Return _title
            End Get
        End Property

        Public ReadOnly Property PlotArea As PlotArea
            Get
                Return _plotArea
            End Get
        End Property

        ''' <summary>Plotted by columns: the first row of the source holds the series names, the first
        ''' column the X values, and each further column is one series.</summary>
        Public Sub SetSourceData(Source As Range, Optional PlotBy As XlRowCol = XlRowCol.xlColumns)
            If PlotBy <> XlRowCol.xlColumns Then Throw New ArgumentException("Only xlColumns is supported.")
            _source = Source
            _plotBy = PlotBy
            _series.Clear()
            For c As Integer = Source.Column1 + 1 To Source.Column2
                _series.Add(New Series(New Range(Source.Sheet, Source.Row1, c, Source.Row1, c),
                                       New Range(Source.Sheet, Source.Row1 + 1, Source.Column1, Source.Row2, Source.Column1),
                                       New Range(Source.Sheet, Source.Row1 + 1, c, Source.Row2, c)))
            Next
        End Sub

        ''' <summary>The axis of that type and group (made on first use).</summary>
        Public Function Axes(Type As XlAxisType, Optional AxisGroup As XlAxisGroup = XlAxisGroup.xlPrimary) As Axis
            For Each a As Axis In _axes
                If a.Type = Type AndAlso a.Group = AxisGroup Then Return a
            Next
            Dim axis As New Axis(Type, AxisGroup)
            _axes.Add(axis)
            Return axis
        End Function

        ''' <summary>Series 1 to n of the source data.</summary>
        Public Function SeriesCollection(Index As Integer) As Series
            If Index < 1 OrElse Index > _series.Count Then Throw New ArgumentOutOfRangeException("Index", "No series number " & Index & ".")
            Return _series(Index - 1)
        End Function

        Friend Shared Function StyleText(value As Object) As String
            If value Is Nothing Then Return "auto"
            Return Convert.ToInt32(value, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture)
        End Function

        Friend Function Describe(place As String) As List(Of String)
            Dim lines As New List(Of String)()
            lines.Add("#chart" & vbTab & "title=" & If(HasTitle, Worksheet.CellText(_title.Text), "") &
                      vbTab & "type=" & If(ChartType = 0, "auto", CInt(ChartType).ToString(CultureInfo.InvariantCulture)) &
                      vbTab & "source=" & If(_source Is Nothing, "", _source.AddressText()) &
                      vbTab & "plotby=" & CInt(_plotBy) & vbTab & place)
            For Each a As Axis In _axes
                lines.Add("#axis" & vbTab & "type=" & CInt(a.Type) & vbTab & "group=" & CInt(a.Group) &
                          vbTab & "title=" & If(a.HasTitle, Worksheet.CellText(a.AxisTitle.Characters.Text), "") &
                          vbTab & "gridlines.linestyle=" & StyleText(a.MajorGridlines.Border.LineStyle) &
                          vbTab & "gridlines.weight=" & StyleText(a.MajorGridlines.Border.Weight) &
                          vbTab & "gridlines.color=" & StyleText(a.MajorGridlines.Border.Color))
            Next
            lines.Add("#plotarea" & vbTab & "colorindex=" & StyleText(_plotArea.Interior.ColorIndex))
            For i As Integer = 0 To _series.Count - 1
                Dim s As Series = _series(i)
                lines.Add("#series" & vbTab & "index=" & (i + 1) &
                          vbTab & "name=" & Worksheet.CellText(s.NameCell.Sheet.GetCell(s.NameCell.Row1, s.NameCell.Column1)) &
                          vbTab & "x=" & s.XValues.AddressText() & vbTab & "y=" & s.YValues.AddressText() &
                          vbTab & "color=" & StyleText(s.Border.Color) & vbTab & "weight=" & StyleText(s.Border.Weight) &
                          vbTab & "linestyle=" & StyleText(s.Border.LineStyle) & vbTab & "marker=" & StyleText(s.MarkerStyle) &
                          vbTab & "smooth=" & If(s.Smooth Is Nothing, "auto", CStr(CBool(s.Smooth))))
            Next
            Return lines
        End Function
    End Class

    Public Class ChartTitle
        Public Property Text As String = ""
    End Class

    Public Class Axis
        Friend ReadOnly Type As XlAxisType
        Friend ReadOnly Group As XlAxisGroup
        Private ReadOnly _title As New AxisTitle()
        Private ReadOnly _gridlines As New Gridlines()

        Friend Sub New(type As XlAxisType, group As XlAxisGroup)
            Me.Type = type
            Me.Group = group
        End Sub

        Public Property HasTitle As Boolean

        Public ReadOnly Property AxisTitle As AxisTitle
            Get
                Return _title
            End Get
        End Property

        Public ReadOnly Property MajorGridlines As Gridlines
            Get
                Return _gridlines
            End Get
        End Property
    End Class

    Public Class AxisTitle
        Friend TitleText As String = ""

        ''' <summary>The title's characters; their Text is the title text.</summary>
        Public ReadOnly Property Characters As Characters
            Get
                Return New Characters(Me)
            End Get
        End Property
    End Class

    Public Class Characters
        Private ReadOnly _owner As AxisTitle

        Friend Sub New(owner As AxisTitle)
            _owner = owner
        End Sub

        Public Property Text As String
            Get
                Return _owner.TitleText
            End Get
            Set(value As String)
                _owner.TitleText = If(value, "")
            End Set
        End Property
    End Class

    Public Class Gridlines
        Public ReadOnly Property Border As New Border()
    End Class

    ''' <summary>A line's look; Nothing is automatic. Color is an RGB value (red + green * 256 +
    ''' blue * 65536), LineStyle an XlLineStyle, Weight an XlBorderWeight value.</summary>
    Public Class Border
        Public Property Color As Object
        Public Property LineStyle As Object
        Public Property Weight As Object
    End Class

    Public Class PlotArea
        Public ReadOnly Property Interior As New Interior()
    End Class

    Public Class Interior
        Public Property ColorIndex As Object
    End Class

    ''' <summary>One line of a chart: its name cell, X and Y value ranges and its look.</summary>
    Public Class Series
        Friend ReadOnly NameCell, XValues, YValues As Range

        Friend Sub New(nameCell As Range, xValues As Range, yValues As Range)
            Me.NameCell = nameCell
            Me.XValues = xValues
            Me.YValues = yValues
        End Sub

        Public ReadOnly Property Border As New Border()
        Public Property MarkerStyle As Object
        Public Property Smooth As Object
    End Class

End Namespace
