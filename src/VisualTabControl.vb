' Draws a TabControl entirely by hand with the system tab renderer. The constructor turns on user
' painting with fixed 80 by 18 tabs. OnPaint fills the parent's color and frames the selected
' page. It then renders each tab into a bitmap in top orientation and rotates it for bottom, left
' or right alignment.
Imports System.Runtime.InteropServices

Public Class VisualTabControl
    Inherits Windows.Forms.TabControl
    <DllImport("uxtheme.dll")> _
    Private Shared Function SetWindowTheme(hwnd As IntPtr, _
                         pszSubAppName As String, _
                         pszSubIdList As String) As Integer
    End Function

    Protected Overrides Sub OnHandleCreated(e As EventArgs)
        SetWindowTheme(Handle, "", "")
        MyBase.OnHandleCreated(e)
    End Sub

    Public Sub New()
        ' With UserPaint set, OnPaint does all drawing; double buffering draws off-screen first
        ' and ResizeRedraw repaints on every resize.
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.DoubleBuffered = True
        Me.ResizeRedraw = True
        Me.SizeMode = TabSizeMode.Fixed
        Me.ItemSize = New Size(80, 18)
        Me.Appearance = TabAppearance.Normal
        Me.Multiline = True
    End Sub

#Region "Overridden Methods"

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)

        ' fill the background with the parent's color
        Dim bg As Brush = New SolidBrush(Me.Parent.BackColor)
        e.Graphics.FillRectangle(bg, Me.ClientRectangle)
        bg.Dispose()

        If Me.TabPages.Count = 0 Then
            Return
        End If

        Dim currentPageRect As Rectangle = Me.TabPages(SelectedIndex).Bounds

        ' enlarge the rectangle to create a solid page
        Dim pageRect As New Rectangle(currentPageRect.X - 2, currentPageRect.Y - 2, currentPageRect.Width + 5, currentPageRect.Height + 5)
        TabRenderer.DrawTabPage(e.Graphics, pageRect)

        ' draw manually the tabs
        For i As Integer = 0 To Me.TabPages.Count - 1
            Dim tp As TabPage = Me.TabPages(i)
            Dim tabRect As Rectangle = Me.GetTabRect(i)

            Dim tabState As System.Windows.Forms.VisualStyles.TabItemState
            ' A disabled control draws every tab as disabled, the selected one included.
            If Not Me.Enabled Then
                tabState = System.Windows.Forms.VisualStyles.TabItemState.Disabled
            ElseIf Me.SelectedIndex = i Then
                tabState = System.Windows.Forms.VisualStyles.TabItemState.Selected
            Else
                tabState = System.Windows.Forms.VisualStyles.TabItemState.Normal
            End If

            Dim tabSize As Size
            ' Side tabs are drawn as top tabs first, so width and height swap: an 18 by 80 tab
            ' rectangle gives an 80 by 18 bitmap, which the rotation turns back to 18 by 80.
            If Me.Alignment = TabAlignment.Left OrElse Me.Alignment = TabAlignment.Right Then
                tabSize = New Size(tabRect.Height, tabRect.Width)
            Else
                tabSize = tabRect.Size
            End If

            Dim text As String = tp.Text
            ' Bottom tabs are rendered without text because the bitmap is flipped; the text is
            ' drawn after the flip so it reads upright.
            If Me.Alignment = TabAlignment.Bottom Then
                text = ""
            End If

            Dim bitmap As New Bitmap(tabSize.Width, tabSize.Height)
            Dim g As Graphics = System.Drawing.Graphics.FromImage(bitmap)
            ' The target rectangle is one pixel taller than the bitmap, so the renderer's bottom
            ' row falls outside and is cut off.
            TabRenderer.DrawTabItem(g, New Rectangle(0, 0, bitmap.Width, bitmap.Height + 1), text, tp.Font, False, tabState)
            g.Dispose()

            If Me.Alignment = TabAlignment.Bottom Then
                bitmap.RotateFlip(RotateFlipType.Rotate180FlipNone)
            ElseIf Me.Alignment = TabAlignment.Left Then
                bitmap.RotateFlip(RotateFlipType.Rotate270FlipNone)
            ElseIf Me.Alignment = TabAlignment.Right Then
                bitmap.RotateFlip(RotateFlipType.Rotate90FlipNone)
            End If

            If Me.Alignment = TabAlignment.Bottom Then
                Dim drawFormat As StringFormat = New StringFormat()
                drawFormat.Alignment = StringAlignment.Center
                drawFormat.LineAlignment = StringAlignment.Center
                g = System.Drawing.Graphics.FromImage(bitmap)
                g.DrawString(tp.Text, tp.Font, SystemBrushes.ControlText, New RectangleF(0, 0, bitmap.Width, bitmap.Height), drawFormat)
                g.Dispose()
                drawFormat.Dispose()
            End If

            e.Graphics.DrawImage(bitmap, tabRect.X, tabRect.Y, bitmap.Width, bitmap.Height)

            bitmap.Dispose()
        Next
    End Sub

#End Region

End Class
