' Scales the named controls of a form in proportion to how far the form has grown or shrunk from a
' reference size. New records each control's starting font size by name. _get_initial_size must
' then store every control's bounds in enumeration order before _resize multiplies those stored
' bounds and fonts by the current-to-reference size ratios.
Imports System.Drawing
Imports System.Windows.Forms
Imports System
Imports System.Collections.Generic
Public Class clsResize
    ''' <summary>
    ''' Bounds are indexed by position in _get_all_controls order, so _resize relies on the form
    ''' still yielding the same controls in the same order.
    ''' </summary>
    Private _arr_control_storage As List(Of Rectangle) = New List(Of Rectangle)
    Dim FontTable As Dictionary(Of String, Single)
    Dim ControlTable As Dictionary(Of String, Rectangle)
    Dim _fontsize As Single
    Dim _formSize As SizeF
    Dim form As Form
    ''' <summary>
    ''' Duplicate names among the collected controls make Dictionary.Add throw ArgumentException.
    ''' </summary>
    Public Sub New(ByRef _form_ As Form)
        form = _form_
        _formSize = _form_.Size
        _fontsize = _form_.Font.Size
        Dim _controls = _get_all_controls(form)
        FontTable = New Dictionary(Of String, Single)
        ControlTable = New Dictionary(Of String, Rectangle)
        For Each _control As Control In _controls
            FontTable.Add(_control.Name, _control.Font.Size)
            ControlTable.Add(_control.Name, _control.Bounds)
        Next
    End Sub
    Public Sub _get_initial_size()
        Dim _controls = _get_all_controls(form)
        _arr_control_storage.Clear()
        _formSize = form.Size
        For Each _control As Control In _controls
            _arr_control_storage.Add(_control.Bounds)
            If _control.GetType() Is GetType(DataGridView) Then
                _dgv_Column_Adjust(_control)
            End If
        Next

    End Sub

    Public Function getWidthRatio() As Double
        getWidthRatio = form.Width / _formSize.Width
    End Function

    Public Sub updateOrgFormSize(frmOrgWidth As Integer, frmOrgHeight As Integer)
        _formSize.Width = frmOrgWidth
        _formSize.Height = frmOrgHeight
    End Sub

    Public Sub _resize()
        ' With a reference width of 800 and a form now 1200 wide, the ratio is 1.5, so a control
        ' stored at X 100 with width 200 moves to X 150 with width 300.
        Dim width_ratio As Double = form.Width / _formSize.Width
        Dim height_ratio As Double = form.Height / _formSize.Height
        Dim _controls = _get_all_controls(form)
        Dim _cnt As Integer = -1
        For Each _control As Control In _controls
            _fontsize = FontTable(_control.Name)
            _cnt += 1
            Dim _item_size As Size = New Size(_arr_control_storage(_cnt).Width * width_ratio, _arr_control_storage(_cnt).Height * height_ratio)
            Dim _item_pos As Point = New Point(_arr_control_storage(_cnt).X * width_ratio, _arr_control_storage(_cnt).Y * height_ratio)
            _control.Bounds = New Rectangle(_item_pos, _item_size)
            If _control.GetType() Is GetType(DataGridView) Then
                Call _dgv_Column_Adjust(_control)
            End If

            ' The font follows only the width ratio and always starts from the size recorded in
            ' New, so sizes do not compound: 9 point at ratio 1.5 gives Floor(13.5) = 13. A ratio
            ' that floors the size to 0 makes the Font constructor throw.
            _control.Font = New Font(_control.Font.FontFamily, Math.Floor(CDbl(_fontsize) * width_ratio))

        Next
    End Sub
    Private Sub _dgv_Column_Adjust(dgv As DataGridView)
        Dim _current_width As Integer = 0
        Dim _total_width As Integer = 0
        For i As Integer = 0 To dgv.ColumnCount - 1
            _total_width += dgv.Columns(i).Width
        Next

        For i As Integer = 0 To dgv.ColumnCount - 1
            If dgv.Dock = DockStyle.Fill Then
                dgv.Columns(i).Width = dgv.Width * dgv.Columns(i).Width / _total_width
            Else
                ' Each column keeps its share of the summed column widths, and a grid that does
                ' not fill its parent leaves 20 pixels spare.
                dgv.Columns(i).Width = (dgv.Width - 20) * dgv.Columns(i).Width / _total_width
            End If
        Next
    End Sub

    Private Shared Function _get_all_controls(c As Control) As IEnumerable(Of Control)
        ' Collects descendants recursively, deepest first, then the direct children, and drops
        ' controls with an empty name.
        Return c.Controls.Cast(Of Control)().
          SelectMany(Function(item) _get_all_controls(item)).
          Concat(c.Controls.Cast(Of Control)()).
          Where(Function(control) control.Name <> String.Empty)
    End Function
End Class
