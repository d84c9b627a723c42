' Creates the form's ComRs serial port (COM1, 19200 baud, 2048-byte read buffer) and the enabled
' tmrRs timer, both held in components so Dispose releases them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommu
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Drives comTimer through tmrRs_Tick; its Interval is left at the default.
    ''' </summary>
    Public WithEvents tmrRs As System.Windows.Forms.Timer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrRs = New System.Windows.Forms.Timer(Me.components)
        Me.ComRs = New System.IO.Ports.SerialPort(Me.components)
        Me.SuspendLayout()
        '
        'tmrRs
        '
        Me.tmrRs.Enabled = True
        '
        'ComRs
        '
        Me.ComRs.BaudRate = 19200
        Me.ComRs.PortName = "COM1"
        Me.ComRs.ReadBufferSize = 2048
        '
        'frmCommu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(184, 100)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "frmCommu"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Form1"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ComRs As System.IO.Ports.SerialPort
End Class
