' Stand-in for Microsoft.VisualBasic.Compatibility (the VB6 upgrade support library, not available
' under Mono): the module VB6.Support with the helpers the program calls (Format with VB6 number
' formats, CopyArray, list item text and data, twips/pixel conversions, TabLayout) and the types
' ListBoxItem and FixedLengthString. The control arrays are in ControlArrays.vb.
Imports System.Globalization
Imports System.Text

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support

        Private Const TwipsPerInch As Double = 1440.0
        Private Const PrintZoneWidth As Integer = 14
        Private _dpiX As Single = 0
        Private _dpiY As Single = 0

        ''' <summary>
        ''' Formats a number the way VB6's Format did with a style made of the placeholders 0 and #,
        ''' the decimal point and the thousands separator (",", between the integer placeholders).
        ''' A numeric string is formatted as its number; Nothing gives ""; any other value that is not
        ''' a number comes back as its text. Rounding is half away from zero, a Single is taken at 7
        ''' significant digits and a Double at 15, as VB6 did. A negative value keeps its minus sign
        ''' even when it rounds to zero (-0.04 with "0.0" gives "-0.0"), as in VB6.
        ''' </summary>
        Public Function Format(ByVal Expression As Object, ByVal Style As String) As String
            If Expression Is Nothing OrElse TypeOf Expression Is DBNull Then Return ""
            If String.IsNullOrEmpty(Style) Then Return CStr(Expression)

            Dim number As Decimal
            If TypeOf Expression Is String Then
                If Not IsNumeric(Expression) Then Return CStr(Expression)
                Expression = CDbl(Expression)
            ElseIf Not (TypeOf Expression Is Boolean OrElse IsNumeric(Expression)) Then
                Return CStr(Expression)
            End If
            Try
                number = CDec(Expression)
            Catch ex As OverflowException
                ' Beyond Decimal's range (or NaN/infinity): the framework's custom format has the
                ' same meaning for these placeholders.
                Return CDbl(Expression).ToString(Style, CultureInfo.CurrentCulture)
            End Try
            Return FormatNumber(number, Style)
        End Function

        Private Function FormatNumber(ByVal number As Decimal, ByVal style As String) As String
            For Each c As Char In style
                If "0#,.".IndexOf(c) < 0 Then
                    Throw New ArgumentException("Format style """ & style & """: only 0, #, "","" and ""."" are supported by this stand-in.", "Style")
                End If
            Next
            Dim nf As NumberFormatInfo = CultureInfo.CurrentCulture.NumberFormat
            Dim dot As Integer = style.IndexOf("."c)
            Dim intPart As String = If(dot < 0, style, style.Substring(0, dot))
            Dim fracPart As String = If(dot < 0, "", style.Substring(dot + 1).Replace(",", ""))
            If intPart.EndsWith(",") Then
                Throw New ArgumentException("Format style """ & style & """: scaling by a trailing comma is not supported by this stand-in.", "Style")
            End If
            Dim grouping As Boolean = intPart.Contains(",")
            intPart = intPart.Replace(",", "")

            ' Integer digits shown at least: the placeholders from the first 0 on.
            Dim firstZero As Integer = intPart.IndexOf("0"c)
            Dim minInt As Integer = If(firstZero < 0, 0, intPart.Length - firstZero)
            ' Fraction digits: at most one per placeholder, at least up to the last 0.
            Dim maxFrac As Integer = fracPart.Length
            Dim minFrac As Integer = fracPart.LastIndexOf("0"c) + 1

            Dim rounded As Decimal = Math.Round(Math.Abs(number), maxFrac, MidpointRounding.AwayFromZero)
            Dim digits As String = rounded.ToString("F" & maxFrac, CultureInfo.InvariantCulture)
            Dim intDigits As String = digits
            Dim fracDigits As String = ""
            If maxFrac > 0 Then
                intDigits = digits.Substring(0, digits.IndexOf("."c))
                fracDigits = digits.Substring(digits.IndexOf("."c) + 1)
            End If

            If intDigits = "0" Then intDigits = ""
            intDigits = intDigits.PadLeft(minInt, "0"c)
            If grouping Then
                Dim sb As New StringBuilder()
                For i As Integer = 0 To intDigits.Length - 1
                    If i > 0 AndAlso (intDigits.Length - i) Mod 3 = 0 Then sb.Append(nf.NumberGroupSeparator)
                    sb.Append(intDigits(i))
                Next
                intDigits = sb.ToString()
            End If
            Do While fracDigits.Length > minFrac AndAlso fracDigits.EndsWith("0")
                fracDigits = fracDigits.Substring(0, fracDigits.Length - 1)
            Loop

            Dim result As String = intDigits
            If dot >= 0 Then result &= nf.NumberDecimalSeparator & fracDigits
            If number < 0 Then result = "-" & result
            Return result
        End Function

        ''' <summary>A copy of the array (VB6 array assignment copies the elements).</summary>
        Public Function CopyArray(ByVal Source As Array) As Array
            If Source Is Nothing Then Return Nothing
            Return CType(Source.Clone(), Array)
        End Function

        ''' <summary>The text of a ComboBox or ListBox item (VB6 List(index)); "" for index -1.</summary>
        Public Function GetItemString(ByVal LB As Control, ByVal Index As Integer) As String
            ' VB6 gave an empty string for List(-1), the index of a list with nothing selected.
            If Index = -1 Then Return ""
            Dim item As Object = ItemsOf(LB)(Index)
            If TypeOf item Is ListBoxItem Then Return DirectCast(item, ListBoxItem).ItemString
            Return DirectCast(LB, ListControl).GetItemText(item)
        End Function

        ''' <summary>The number kept with a ComboBox or ListBox item (VB6 ItemData); 0 if none was set.</summary>
        Public Function GetItemData(ByVal LB As Control, ByVal Index As Integer) As Integer
            Dim item As Object = ItemsOf(LB)(Index)
            If TypeOf item Is ListBoxItem Then Return DirectCast(item, ListBoxItem).ItemData
            Return 0
        End Function

        ''' <summary>Keeps a number with a ComboBox or ListBox item (VB6 ItemData); the item's text stays.</summary>
        Public Sub SetItemData(ByVal LB As Control, ByVal Index As Integer, ByVal ItemData As Integer)
            Dim items As IList = ItemsOf(LB)
            Dim item As Object = items(Index)
            If TypeOf item Is ListBoxItem Then
                DirectCast(item, ListBoxItem).ItemData = ItemData
            Else
                items(Index) = New ListBoxItem(DirectCast(LB, ListControl).GetItemText(item), ItemData)
            End If
        End Sub

        Private Function ItemsOf(ByVal LB As Control) As IList
            If TypeOf LB Is ComboBox Then Return DirectCast(LB, ComboBox).Items
            If TypeOf LB Is ListBox Then Return DirectCast(LB, ListBox).Items
            Throw New ArgumentException("Not a ComboBox or ListBox.", "LB")
        End Function

        ''' <summary>Twips (1/1440 inch) to screen pixels, across.</summary>
        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            Return X * DpiX() / TwipsPerInch
        End Function

        ''' <summary>Twips (1/1440 inch) to screen pixels, down.</summary>
        Public Function TwipsToPixelsY(ByVal Y As Double) As Double
            Return Y * DpiY() / TwipsPerInch
        End Function

        ''' <summary>Screen pixels to twips (1/1440 inch), across.</summary>
        Public Function PixelsToTwipsX(ByVal X As Double) As Double
            Return X * TwipsPerInch / DpiX()
        End Function

        ''' <summary>Screen pixels to twips (1/1440 inch), down.</summary>
        Public Function PixelsToTwipsY(ByVal Y As Double) As Double
            Return Y * TwipsPerInch / DpiY()
        End Function

        ''' <summary>
        ''' A pixel x position in a control's user scale (VB6 ScaleLeft/ScaleWidth) whose width in
        ''' pixels is OriginalWidthInPixels.
        ''' </summary>
        Public Function FromPixelsUserX(ByVal X As Double, ByVal ScaleLeft As Double, ByVal ScaleWidth As Double, ByVal OriginalWidthInPixels As Integer) As Double
            Return ScaleLeft + X * ScaleWidth / OriginalWidthInPixels
        End Function

        ''' <summary>A pixel y position in a control's user scale (VB6 ScaleTop/ScaleHeight).</summary>
        Public Function FromPixelsUserY(ByVal Y As Double, ByVal ScaleTop As Double, ByVal ScaleHeight As Double, ByVal OriginalHeightInPixels As Integer) As Double
            Return ScaleTop + Y * ScaleHeight / OriginalHeightInPixels
        End Function

        ''' <summary>A position in a control's user scale (VB6 ScaleLeft/ScaleWidth) as a pixel x position.</summary>
        Public Function ToPixelsUserX(ByVal X As Double, ByVal ScaleLeft As Double, ByVal ScaleWidth As Double, ByVal OriginalWidthInPixels As Integer) As Integer
            Return CInt((X - ScaleLeft) * OriginalWidthInPixels / ScaleWidth)
        End Function

        ''' <summary>A position in a control's user scale (VB6 ScaleTop/ScaleHeight) as a pixel y position.</summary>
        Public Function ToPixelsUserY(ByVal Y As Double, ByVal ScaleTop As Double, ByVal ScaleHeight As Double, ByVal OriginalHeightInPixels As Integer) As Integer
            Return CInt((Y - ScaleTop) * OriginalHeightInPixels / ScaleHeight)
        End Function

        ''' <summary>A width in pixels in a control's user scale (VB6 ScaleWidth).</summary>
        Public Function FromPixelsUserWidth(ByVal Width As Double, ByVal ScaleWidth As Double, ByVal OriginalWidthInPixels As Integer) As Double
            Return Width * ScaleWidth / OriginalWidthInPixels
        End Function

        Private Function DpiX() As Single
            If _dpiX = 0 Then ReadScreenDpi()
            Return _dpiX
        End Function

        Private Function DpiY() As Single
            If _dpiY = 0 Then ReadScreenDpi()
            Return _dpiY
        End Function

        ' The screen's resolution; 96 (the usual screen setting) when no screen can be asked.
        Private Sub ReadScreenDpi()
            Try
                Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                    _dpiX = g.DpiX
                    _dpiY = g.DpiY
                End Using
            Catch ex As Exception
                _dpiX = 96
                _dpiY = 96
            End Try
        End Sub

        ''' <summary>
        ''' The text VB6's Print/Debug.Print made of its arguments: each value after the first starts
        ''' at the next print zone (every 14 columns), TAB() moves to the next print zone and TAB(n)
        ''' to column n. Numbers are written as Print wrote them: a space (or the minus sign) before
        ''' and a space after.
        ''' </summary>
        Public Function TabLayout(ByVal ParamArray Args() As Object) As String
            Dim sb As New StringBuilder()
            Dim afterValue As Boolean = False
            For Each arg As Object In Args
                If TypeOf arg Is TabInfo Then
                    Dim column As Integer = DirectCast(arg, TabInfo).Column
                    If column < 1 Then
                        PadToNextZone(sb)
                    Else
                        If CurrentColumn(sb) > column - 1 Then sb.Append(vbCrLf)
                        sb.Append(" "c, column - 1 - CurrentColumn(sb))
                    End If
                    afterValue = False
                Else
                    If afterValue Then PadToNextZone(sb)
                    If arg IsNot Nothing AndAlso Not TypeOf arg Is String AndAlso IsNumeric(arg) Then
                        Dim text As String = CStr(arg)
                        sb.Append(If(text.StartsWith("-"), "", " ")).Append(text).Append(" "c)
                    ElseIf arg IsNot Nothing Then
                        sb.Append(CStr(arg))
                    End If
                    afterValue = True
                End If
            Next
            Return sb.ToString()
        End Function

        Private Function CurrentColumn(ByVal sb As StringBuilder) As Integer
            Dim s As String = sb.ToString()
            Return s.Length - (s.LastIndexOf(vbLf) + 1)
        End Function

        Private Sub PadToNextZone(ByVal sb As StringBuilder)
            Dim column As Integer = CurrentColumn(sb)
            sb.Append(" "c, PrintZoneWidth - column Mod PrintZoneWidth)
        End Sub

    End Module

    ''' <summary>A ComboBox/ListBox item with a number kept beside its text (VB6 ItemData).</summary>
    Public Class ListBoxItem
        Public ItemString As String
        Public ItemData As Integer

        Public Sub New(ByVal ItemString As String, ByVal ItemData As Integer)
            Me.ItemString = ItemString
            Me.ItemData = ItemData
        End Sub

        ''' <summary>The list shows the item's text.</summary>
        Public Overrides Function ToString() As String
            Return ItemString
        End Function
    End Class

    ''' <summary>
    ''' A string of fixed length (VB6 String * n): it starts as n null characters, and a value set
    ''' is cut to n characters or padded with spaces.
    ''' </summary>
    Public Class FixedLengthString
        Private ReadOnly _length As Integer
        Private _value As String

        Public Sub New(ByVal MaxChars As Integer)
            _length = MaxChars
            _value = New String(ChrW(0), MaxChars)
        End Sub

        Public Property Value() As String
            Get
                Return _value
            End Get
            Set(ByVal v As String)
                If v Is Nothing Then v = ""
                If v.Length > _length Then v = v.Substring(0, _length)
                _value = v.PadRight(_length)
            End Set
        End Property
    End Class

End Namespace
