' Holds the parameter form's controls, the helper objects it creates as fields, its working arrays
' and the constants for the .par file header, Excel output and form size. Option Strict is on, so
' every conversion among the Int16, Int32 and String values declared here must be explicit. Header
' labels are tied to numbered slots through dicFile, whose slots run 0 to 14. The constructor
' builds the form, and Dispose releases the component container before the base form is disposed.
Option Explicit On
Option Strict On

Imports System.IO.Ports
Imports System.IO
Imports System.Runtime.InteropServices
Imports VB1 = Microsoft.VisualBasic.Compatibility
Imports Microsoft.Office
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic
Imports System.Drawing.Drawing2D

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPara
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls; each holds Nothing until assigned,
    ''' so no code may touch them before the constructor has run InitializeComponent.
    ''' </summary>
    Friend WithEvents statusBar1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents grdParaData As System.Windows.Forms.DataGridView

    Private _form_resize As clsResize
    Private formWidth As Double
    Private formHeight As Double

    ''' <summary>Windows message for resize and move event : sending</summary>
    Private WM_SIZING As Integer = &H214
    ''' <summary>Windows message for resize and move event : WMSZ_LEFT</summary>
    Private WMSZ_LEFT As Integer = &H1
    ''' <summary>Windows message for resize and move event : WMSZ_RIGHT</summary>
    Private WMSZ_RIGHT As Integer = &H2
    ''' <summary>Windows message for resize and move event : WMSZ_TOP</summary>
    Private WMSZ_TOP As Integer = &H3
    ''' <summary>Windows message for resize and move event : WMSZ_TOPLEFT</summary>
    Private WMSZ_TOPLEFT As Integer = &H4
    ''' <summary>Windows message for resize and move event : WMSZ_TOPRIGHT</summary>
    Private WMSZ_TOPRIGHT As Integer = &H5
    ''' <summary>Windows message for resize and move event : WMSZ_BOTTOM</summary>
    Private WMSZ_BOTTOM As Integer = &H6
    ''' <summary>Windows message for resize and move event : WMSZ_BOTTOMLEFT</summary>
    Private WMSZ_BOTTOMLEFT As Integer = &H7
    ''' <summary>Windows message for resize and move event : WMSZ_BOTTOMRIGHT</summary>
    Private WMSZ_BOTTOMRIGHT As Integer = &H8
    ''' <summary>Windows message for resize and move event : WM_DISPLAYCHANGE</summary>
    Private WM_DISPLAYCHANGE As Integer = &H7E


    Private cVlc As New clsCommVlc
    Private cUnitID As New clsUnitID

    Private prof As New Profile

    Private df As New clsDefFileHyb
    Private pl As New clsParaListHyb

    Private pf As New clsParaFileHyb

    Private inDlg As New frmDataInputDlg

    Private cExl As New clsWriteExcel
    Private cFg As New clsFlexGrid

    ''' <summary>
    ''' The name starts with a backslash, so it is joined directly to a directory path; a directory
    ''' that already ends in a separator would give a doubled one.
    ''' </summary>
    Private Const INI_FILE_NAME As String = "\HybridWin.ini"

    Private gExl As Excel.Worksheet

#Region "Internal Form Variable"

    Private msSelTypeArrey() As String
    Private msSelType As String

    Private msFileOpenCurDir As String          ''Add 2.9.8
    Private msFileOpenCurFile As String         ''Add 2.9.8

    Private msProgCurDir As String
    Private msProgCurFile As String

    ''' <summary>
    ''' Declared with upper bound 100, so it has 101 slots, 0 through 100; the indices 3, 4, 21 and
    ''' 22 used by the STRCORE_ constants all fall inside that range.
    ''' </summary>
    Private frmParaStr(100) As String

    ''' <summary>
    ''' These arrays are declared without bounds and stay Nothing until ReDim sizes them, so any
    ''' index into them before then throws.
    ''' </summary>
    Private iMin() As Int16
    Private iMax() As Int16
    Private iDefault() As Int16
    Private iType() As Int16

    Private sLabel() As String

    ''' <summary>.parファイルの定数データ</summary>
    Private Const MARK_NORAN As Short = 3           'out-of-range mark (SetMark image 3)
    Private Const DEF_SMDE_SMD As Integer = 1       'mlCommSmde of an SMD unit
    ' frmParaStr indices of the upload and definition-file messages. 21 and 22 as the VLC twin
    ' UploadParaVlc uses them; 3 and 4 are loaded and otherwise unused.
    Private Const STRCORE_NOTICE_DATA_OUTOFRNG As Short = 21
    Private Const STRCORE_CONFER_NOPARAOVER As Short = 22
    Private Const STRCORE_ERROR_DEFFILE_NOTFND As Short = 3
    Private Const STRCORE_ERROR_DEFFILE_INVLD As Short = 4
    ''' <summary>
    ''' The slots 0 through 14 are distinct and contiguous, so FILE_UNIT_INFO_NUM (15) is their
    ''' count and an array indexed by them needs 15 elements.
    ''' </summary>
    Private Const FILE_UNIT_INFO_ROM As Int16 = &H0S
    Private Const FILE_UNIT_INFO_REV As Int16 = &H1S
    Private Const FILE_UNIT_INFO_SUM As Int16 = &H2S
    Private Const FILE_UNIT_INFO_PARA As Int16 = &H3S
    Private Const FILE_UNIT_INFO_UnitID As Int16 = &H4S
    Private Const FILE_UNIT_INFO_UnitName As Int16 = &H5S
    Private Const FILE_UNIT_INFO_MFG As Int16 = &H6S
    Private Const FILE_UNIT_INFO_Comment As Int16 = &H7S
    Private Const FILE_UNIT_INFO_PUMP_L As Int16 = &H8S
    Private Const FILE_UNIT_INFO_PUMP_H As Int16 = &H9S
    Private Const FILE_UNIT_INFO_SMDE As Int16 = &HAS
    Private Const FILE_UNIT_INFO_MODEL As Int16 = &HBS
    Private Const FILE_UNIT_INFO_MODIFIER As Int16 = &HCS
    ''' <summary>
    ''' Order number takes slot 13 and ModifierDate slot 14, although dicFile lists them the other
    ''' way round; lookups go by key, so the listing order has no effect.
    ''' </summary>
    Private Const FILE_UNIT_INFO_ORDER_NUM As Int16 = &HDS
    Private Const FILE_UNIT_INFO_MODIFIER_DATE As Int16 = &HES

    ''' <summary>.parファイル情報数</summary>
    Private Const FILE_UNIT_INFO_NUM As Int16 = &HFS
    ''' <summary>.parファイル列数</summary>
    Private Const FILE_UNIT_INFO_COL As Int16 = &H2S
    ''' <summary>.parファイル情報終端文字</summary>
    Private Const FILE_UNIT_INFO_END_STR As String = ":"

    ''' <summary>special-0 sum</summary>
    Private Const SPE_EX00_RPM2LminH As Int16 = &H1S
    ''' <summary>
    ''' These values run 1 through 8 in pairs of H and L, then continue from 11 (&amp;HB) to 15
    ''' (&amp;HF).
    ''' </summary>
    Private Const SPE_EX00_RPM2LminL As Int16 = &H2S
    Private Const SPE_STD_RPM2LminH As Int16 = &H3S
    Private Const SPE_STD_RPM2LminL As Int16 = &H4S
    Private Const SPE_MC_RPM2LminH As Int32 = &H5S
    Private Const SPE_MC_RPM2LminL As Int32 = &H6S
    Private Const SPE_MC_INV30_RPM2LminH As Int32 = &H7S
    Private Const SPE_MC_INV30_RPM2LminL As Int32 = &H8S
    Private Const SPE_HTI2LTI As Int16 = &HBS
    Private Const SPE_SW_L As Int16 = &HCS
    Private Const SPE_SW_L_TrigPara As Int16 = &HDS
    Private Const SPE_FACTORY_ADJUST As Int16 = &HES
    Private Const SPE_500to0 As Int16 = &HFS

    ''' <summary>Percent resolution of various Pressure Switch (not psi or bar, just 'percent' of range</summary>
    Private Const PRS_SW_Per As Int16 = &H2S
    Private Const MC_SUT_CM_S As Int16 = &H33S
    ''' <summary>
    ''' The text is a dash with one leading space and two trailing spaces, four characters in all.
    ''' </summary>
    Private Const LABEL_PARA_NOTHING As String = " -  "

    Private Const PARA_SIGN_END As String = "]"     ''parameter list sign

    Private Const EXCEL_SHEET_PARA As String = "Parameter"

#End Region

#Region " Internal Constant "
    Private LanguageSettingNow As String
#End Region

    ''' <summary>
    ''' These codes are strings so that they can be compared directly with LanguageSettingNow, which
    ''' is also a String.
    ''' </summary>
    Private Const LANGUAGE_ENGLISH As String = "0"
    Private Const LANGUAGE_JAPANESE As String = "1"


    ''' <summary>
    ''' The SMD and default layouts share a width of 906 but differ in height, 654 against 592, a
    ''' difference of 62 pixels.
    ''' </summary>
    Private Const SIZE_SMD_FORM_H As Integer = 654
    Private Const SIZE_DEF_FORM_H As Integer = 592

    Private Const SIZE_SMD_FORM_W As Integer = 906
    Private Const SIZE_DEF_FORM_W As Integer = 906

#Region " Private Valuable "
    Private CrAppNumReadInfo As Integer = 4               'Add 2.7.1
    Private gdMulti_SW_L As Double
    Private msAmpId As String                               'Add 2.7.3

    Private iParaMcSut_CM_S As Integer
    Private mbParaRangeEnb As Boolean = True

    Private miDispRowsgrdParaData As Integer = 17
    ''' <summary>
    ''' Starts at 0, which is not DEF_SMDE_SMD (1), so a fresh form does not match the SMD value
    ''' until this field is set.
    ''' </summary>
    Private mlCommSmde As Integer = 0

#End Region

#Region "members for para file add 2.9.0"
    Private infos As New Dictionary(Of String, String)
    ''' <summary>
    ''' Each label ends with FILE_UNIT_INFO_END_STR, and dicFile maps it to its FILE_UNIT_INFO_ slot
    ''' by exact, case-sensitive key: "PumpL:" gives 8, while "pumpl:" or "PumpL" without the colon
    ''' is not found, and "Order number:" must keep its inner space.
    ''' </summary>
    Private Const INFO_ROM As String = "ROM:"
    Private Const INFO_REV As String = "REV:"
    Private Const INFO_SUM As String = "SUM:"
    Private Const INFO_PARA As String = "PARA:"
    Private Const INFO_UNIT_ID As String = "UnitID:"
    Private Const INFO_UNIT_NAME As String = "UnitName:"
    Private Const INFO_UNIT_MFG As String = "MFG:"
    Private Const INFO_UNIT_COMMENT As String = "Comment:"
    Private Const INFO_PUMP_L As String = "PumpL:"
    Private Const INFO_PUMP_H As String = "PumpH:"
    Private Const INFO_SMDE As String = "SMDE:"
    Private Const INFO_MODEL As String = "Model:"
    Private Const INFO_MODIFIER As String = "Modifier:"
    Private Const INFO_MODIFIER_DATE As String = "ModifierDate:"
    Private Const INFO_ORDER_NUMBER As String = "Order number:"


    ''' <summary>.parファイルの定数データ</summary>
    Private dicFile As New Dictionary(Of String, Integer) From {
        {INFO_ROM, FILE_UNIT_INFO_ROM},
        {INFO_REV, FILE_UNIT_INFO_REV},
        {INFO_SUM, FILE_UNIT_INFO_SUM},
        {INFO_PARA, FILE_UNIT_INFO_PARA},
        {INFO_UNIT_ID, FILE_UNIT_INFO_UnitID},
        {INFO_UNIT_NAME, FILE_UNIT_INFO_UnitName},
        {INFO_UNIT_MFG, FILE_UNIT_INFO_MFG},
        {INFO_UNIT_COMMENT, FILE_UNIT_INFO_Comment},
        {INFO_PUMP_L, FILE_UNIT_INFO_PUMP_L},
        {INFO_PUMP_H, FILE_UNIT_INFO_PUMP_H},
        {INFO_SMDE, FILE_UNIT_INFO_SMDE},
        {INFO_MODEL, FILE_UNIT_INFO_MODEL},
        {INFO_MODIFIER, FILE_UNIT_INFO_MODIFIER},
        {INFO_MODIFIER_DATE, FILE_UNIT_INFO_MODIFIER_DATE},
        {INFO_ORDER_NUMBER, FILE_UNIT_INFO_ORDER_NUM}
    }

#End Region

    ''' <summary>
    ''' Field initializers such as the helper objects and dicFile run before this body, so they
    ''' already exist when InitializeComponent is called.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is disposed only on an explicit Dispose call, not from finalization,
            ' and only when it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base form is disposed even if disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
