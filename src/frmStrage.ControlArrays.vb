' Declares the form's labels and its VB6-compatibility control arrays as WithEvents fields, so
' Handles clauses can attach event handlers to them.
#Region "オプション"
Option Strict Off
Option Explicit On
#End Region

Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Math
Partial Friend Class frmStrage
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナによって生成されたコード "
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents lblTime As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
#End Region
    ''' <summary>
    ''' In a control array, one event handler serves every member combo box, and calling the array's
    ''' GetIndex on the sender tells which member fired.
    ''' </summary>
    Public WithEvents cmbTrigCH As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents cmbTrigEdge As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents lblCursorUnit As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblTrig As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lineCursor As LineShapeArray
    Public WithEvents lineCursorY As LineShapeArray
    ''' <summary>
    ''' Radio-button arrays route each member's event through one shared handler, which tells the
    ''' members apart by index.
    ''' </summary>
    Public WithEvents optCursorKind As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents optTrigJouken As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents txtTrigValue As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
End Class
