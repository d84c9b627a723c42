Option Explicit On
Imports System.IO
Imports System.Threading
Imports System.Text
Imports Microsoft.VisualBasic.Compatibility

Module CommonLib
    Private Const sAppName As String = "Hybrid-Win "
    Private Const sMsgNewLine As String = vbNewLine

    Public giMeaType As Integer 'Measure Type (Trig or Conti)

    Public tApp As TYPE_APP 'Application Table for each Model.
    Public gImgList As ImageList
    ''' <summary>
    ''' giMeaType holds one of these two values.
    ''' </summary>
    Public Const MEA_TYPE_CONTINUE As Short = 0
    Public Const MEA_TYPE_TRIG As Short = 1

    Public Const INI_FILE_SUPER_USER_NUMBER As Short = 1004 ''2009.10.02

    Public Const INI_FILE_MAINTENANCE_NUMBER As Short = 2603 ''2023.11.01

    '-------------------------------------------------------------------------------------------------
    'User level
    '-------------------------------------------------------------------------------------------------
    Public Const MODE_USER As Short = 1
    Public Const MODE_SUPER_USER As Short = 2
    Public giSuperUser As Short
    Public Const HARD_PROPERTY As Short = 1
    Public Const HARD_PROPERTY_CTGAIN As Short = 0
    Public glCTGain As Integer

    Public Structure TYPE_APP
        Dim L_TI As Short               'Primary Maximum Current (Min 18bit)
        Dim H_TI As Short               'Primary Maximum Current (Max 18bit)
        Dim SW_L As Short
        Dim AMIX As Short
        Dim RPM_UNIT As Short
        Dim PARA_NUM As Short
    End Structure
    Public gbErrMsgOff As Boolean

    ''' <summary>
    ''' Return codes of the definition-file readers (clsDefFileHyb, clsMeaDataInfo,
    ''' clsTroubleDataInfo): 1 when the file cannot be read, 2 on a wrong field count.
    ''' </summary>
    Public Enum tERR
        NO_ERR = 0
        ERR_FILE_NOT_FOUND = 1
        ERR_DEF_FILE_FORMAT = 2
    End Enum

    '-------------------------------------------------------------------------------------------------
    'Type of Communiction
    '-------------------------------------------------------------------------------------------------
    Public giCommType As Short
    Public Const COMM_TYPE_SUT As Short = 0
    Public Const COMM_TYPE_ECO As Short = 1
    Public Const COMM_TYPE_AKZ As Short = 2
    Public Const COMM_TYPE_IMS As Short = 3
    Public Const COMM_TYPE_MC As Short = 4      'Motor Connect System
    Public Const COMM_TYPE_NECO As Short = 5    'New ECO
    Public Const COMM_TYPE_DPSL As Short = 6    'Difference of a Pressure
    Public Const COMM_TYPE_AKZ_9600bps As Short = 7 '2009.09.08
    ' Link names used by the parameter transfer (frmPara). Inferred from what each branch does:
    ' USB/HID units read no flash range table, as ECO and AKZ (CommReadFlashBlock reads nothing for
    ' them); VLC/BLE units read their table at SUT_RX_PARA_TOP, as the MC and New ECO units.
    Public Const COMM_TYPE_USB As Short = COMM_TYPE_ECO
    Public Const COMM_TYPE_HID As Short = COMM_TYPE_AKZ
    Public Const COMM_TYPE_VLC As Short = COMM_TYPE_MC
    Public Const COMM_TYPE_BLE As Short = COMM_TYPE_NECO


    '-------------------------------------------------------------------------------------------------
    'Communication parameter
    '-------------------------------------------------------------------------------------------------
    'All Model
    Public Const PARA_TOP As Integer = &H6000 'Parameter Top Address
    ''' <summary>
    ''' 0x1000 bytes from PARA_TOP, that is 0x6000 up to 0x7000, make 32 blocks of BLOCK_SIZE 0x80.
    ''' Each block holds 8 lines of LINE_SIZE 16.
    ''' </summary>
    Public Const PARA_SIZE_SUT As Integer = &H1000  'Parameter size
    Public Const BLOCK_SIZE As Integer = &H80    'data size of one block
    Public Const LINE_SIZE As Short = 16
    Public Const READ_BLOCK_NUM As Short = 25
    Public PARA_SIZE As Integer

    'Receive data only 
    Public Const SUT_RX_PARA_TOP As Integer = &H8000S  'Parameter Top Address
    Public Const SUT_RX_PARA_SIZE As Integer = &H1000 'Parameter size
    'IMS data
    Public Const IMS_PARA_TOP As Long = &HE000&   'Parameter Top Address
    ''' <summary>
    ''' 0x1480 bytes is 5248, exactly 41 blocks of 128 bytes.
    ''' </summary>
    Public Const IMS_PARA_SIZE As Integer = &H1480  'Parameter size

    Public Const FlashDataTypeString As Short = 0
    Public Const FlashDataTypeByte As Short = 1

    '-------------------------------------------------------------------------------------------------
    'E2PROM Save Area Setting
    '-------------------------------------------------------------------------------------------------
    Public giPumpCapaH As Short  'Hight pump capa
    Public giPumpCapaL As Short  'Low pump capa

    '-------------------------------------------------------------------------------------------------
    'Application Index (EX)
    '-------------------------------------------------------------------------------------------------
    Public Const APP_EX00 As Short = 0
    Public Const APP_EX02 As Short = 2
    Public Const APP_EX03 As Short = 3
    Public Const APP_EX04 As Short = 4
    Public Const APP_EY01 As Short = 1
    Public Const APP_EY04 As Short = 4
    Public Const APP_EY06 As Short = 6
    Public Const APP_EY10 As Short = 10


    '=================================================
    '	Communication Parameters
    '=================================================
    Public glUnitID As Integer
    Public miComPort As Short
    Public mlBaud As Integer
    Public miBitLen As Short
    Public miParity As Short
    Public miStopBit As Short
    Public miLoopback As Short
    Public miFormat As Short
    Public miSlaveID As Short
    ''' <summary>
    ''' These are Short, so only rates up to 32767 fit. 19200 fits, but 38400 would not.
    ''' </summary>
    Public Const COMM_BAUD_ECO As Short = 9600
    Public Const COMM_BAUD_SUT As Short = 19200
    Public Const COMM_BAUD_AKZ As Short = 19200
    Public Const COMM_BAUD_AKZ_9600bps As Short = 9600

    '=================================================
    '	Common Parameters
    '=================================================

    'Timeout Duration
    Public Const TIME_OUT_UNIT_CHECK As Short = 3   'UnitCheck command timeout duration
    Public Const TIME_OUT_SAVE_PARA As Short = 15
    '-------------------------------------------------------------------------------------------------
    'Check Sum Address & SIZE (for other then J,L,G,K models)
    '-------------------------------------------------------------------------------------------------
    'Primary & Secondary setting
    Public Const ECO_PARA_AREA As Short = &H1324

    'EEPROM Save Area Setting
    Public Const APP_TBL_FIX As Short = 0
    Public Const APP_TBL_FIX_PUMPL As Short = 2   'Low pump capa
    Public Const APP_TBL_FIX_PUMPH As Short = 3   'Hight pump capa

    Public gComPort As Short
    '=================================================
    '	Flash Memory Parameters
    '=================================================
    Public gsCrRomType As String        'Rom Type Name
    Public gsCrRevType As String        'Rom Revision
    Public giCrAppNum As Short          'Application number
    ''' <summary>
    ''' Application numbers (giCrAppNum) of the AKZ brand modes. Inferred from the oil-con address
    ''' sets (stdOilCon.InitOilconAdr: 0, 9, and 10 to 12 sharing one map).
    ''' </summary>
    Public Enum BRAND_MODE
        MODE_STD = 0
        MODE_CNR = 9
        MODE_LNDS = 10
        MODE_NRP1 = 11
        MODE_NRP2 = 12
    End Enum
    Public gsCrUnitType As String       'Unit Type(Serial No.)
    Public gsCrSeries As String       'Series String(ex."MC")
    Public gsCrRomSum As String         'Rom CheckSum
    Public gbVlcMode As Boolean
    Public gbOffLine As Boolean
    Public gbMainteFuncDisp As Boolean = False
    Public gbOneTimePassword As Boolean = False
    'MC Sensor Button
    Public Const MC_SUT_P_SN As Integer = &HC8      'pressure sensor range
    Public Const MC_SUT_SMDE As Integer = &HCD      'scan mode
    Public Const MC_SUT_CHMX As Integer = &HB6      'maximum limit of current of high range
    Public Const MC_SUT_CLMX As Integer = &HB5      'maximum limit of current of low range

    Public Const cTab As Char = ControlChars.Tab

    Public gFileSystem
    Public Const COMM_INFO_READ_STR As String = "CTR"

    Private ByteBuf() As Byte
    Public gWaitDlg As frmWaiting   'Waiting dialog

    '----------------------------------------------------
    '	For Measure Command SUT
    '----------------------------------------------------

    Public gStrCtrl As StrCtrl			'String Table Control
    Public gStrCtrlMea As StrCtrl		'String Table Control of Measure
    Public gStrCtrlAlm As StrCtrl		'String Table Control of Alarm
    Public gStrCtrlTip As StrCtrl		'String Table Control of Spline Value
    Public gStrCtrlGraph As StrCtrl		'String Table Control of Graph
    Public gStrCtrlMeaContinue As StrCtrl	'String Table Control of Continue Measure '2008.09.26
    Public gStrCtrlSpline As StrCtrl	'String Table Control of Spline '2008.09.26
    Public Const PARA_LIST_NUM As Short = 1000  'Maximum Parameter List


    ''' <summary>
    ''' Only indexes 1 to 12 are loaded by CommonLibStrInit. Index 0 and everything above 12 stay
    ''' Nothing.
    ''' </summary>
    Private CommonLibStr(100) As String 'String for CommonLib

    '----------------------------------------------------
    '	For Unit Information
    '----------------------------------------------------
    Public gsUnitInfo(3, 0) As String  'Unit Information

    '
    '	ERROR MESSAGE DISPLAY
    '
    Public Sub ShowErrorMsg(ByRef result As frmCommu.comResult)
        ' Result codes not listed below leave sMsg as Nothing, and VB treats Nothing as equal to
        ' "", so no dialog appears for them.
        Dim sMsg As String
        Select Case result
            Case frmCommu.comResult.FAIL : sMsg = CommonLibStr(1)
            Case frmCommu.comResult.SUMERR : sMsg = CommonLibStr(3)
            Case frmCommu.comResult.Timeout : sMsg = CommonLibStr(4)
            Case frmCommu.comResult.cmdErr : sMsg = "Command Error(F+)"
            Case frmCommu.comResult.PortErr : sMsg = CommonLibStr(12)
        End Select
        ' A message that CommonLibStrInit has not loaded yet is also Nothing, so the warning is
        ' skipped silently rather than showing an empty box.
        If sMsg <> "" Then
            Call MsgWarning(sMsg)
        End If
    End Sub
    '
    '	MESSAGE
    '
    Public Function MsgFatalError(ByRef sMsg As String) As Short
        ' End stops the whole process right after the dialog closes, so this function never
        ' returns to its caller.
        Dim iRet As MsgBoxResult
        iRet = MsgBox(sMsg & sMsgNewLine & CommonLibStr(5), MsgBoxStyle.Critical, sAppName & CommonLibStr(6))
        End
    End Function
    Public Function MsgWarning(ByRef sMsg As String) As Short
        Dim iRet As MsgBoxResult
        ' The two-character sequence \n in string-table text becomes a real line break here.
        ' MsgInfomation, MsgConfirm, MsgAlarm and MsgQuestion do the same.
        iRet = MsgBox(Replace(sMsg, "\n", sMsgNewLine), MsgBoxStyle.Exclamation, sAppName & CommonLibStr(7))
    End Function
    Public Function MsgRetry(ByRef sMsg As String) As Short
        Dim iRet As MsgBoxResult
        iRet = MsgBox(sMsg & sMsgNewLine & sMsgNewLine & CommonLibStr(8), MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.OkCancel, sAppName & CommonLibStr(9))
        If iRet = MsgBoxResult.Retry Then
            MsgRetry = True
        Else
            MsgRetry = False
        End If
    End Function
    Public Function MsgInfomation(ByRef sMsg As String) As Short
        Dim iRet As MsgBoxResult
        iRet = MsgBox(Replace(sMsg, "\n", sMsgNewLine), MsgBoxStyle.Information, sAppName & CommonLibStr(10))

        ' True stored in a Short becomes -1, so callers get -1 for OK and 0 otherwise. MsgConfirm
        ' and MsgAlarm follow the same rule.
        If iRet = MsgBoxResult.Ok Then
            MsgInfomation = True
        Else
            MsgInfomation = False
        End If
    End Function

    Public Function MsgConfirm(ByRef sMsg As String) As Short
        Dim iRet As MsgBoxResult
        iRet = MsgBox(Replace(sMsg, "\n", sMsgNewLine), MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, sAppName & CommonLibStr(10))

        If iRet = MsgBoxResult.Ok Then
            MsgConfirm = True
        Else
            MsgConfirm = False
        End If
    End Function

    Public Function MsgAlarm(ByRef sMsg As String) As Short
        Dim iRet As MsgBoxResult
        iRet = MsgBox(Replace(sMsg, "\n", sMsgNewLine), MsgBoxStyle.Exclamation Or MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel, sAppName & CommonLibStr(11))

        If iRet = MsgBoxResult.Ok Then
            MsgAlarm = True
        Else
            MsgAlarm = False
        End If
    End Function

    Public Function MsgQuestion(ByRef sMsg As String) As Short
        Dim iRet As MsgBoxResult
        ' The raw MsgBoxResult goes back to the caller, not True or False. No is the default
        ' button, so pressing Enter answers No.
        iRet = MsgBox(Replace(sMsg, "\n", sMsgNewLine), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, sAppName & CommonLibStr(10))
        MsgQuestion = iRet
    End Function
    '
    '	Message--->Yes/No
    '
    Public Function MsgExclamation_Select(ByRef sMsg As String) As Short
        ' The text is passed as is, so \n is not converted here. The raw MsgBoxResult is returned
        ' (Yes = 6, No = 7), and No is the default button.
        MsgExclamation_Select = MsgBox(sMsg, MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton2, sAppName & CommonLibStr(10))
    End Function

    '
    ' GetFileSize
    '
    Public Function GetFileSize(ByRef sPath As String) As Integer
        Dim oFSO As Object
        Dim oFile As Object

        oFSO = CreateObject("Scripting.FileSystemObject")
        ' The handler is enabled only after CreateObject, so a failure to create the object
        ' reaches the caller. A missing path, or any later error such as a size that does not fit
        ' in Integer, returns -1.
        On Error GoTo L_Error
        oFile = oFSO.GetFile(sPath)
        GetFileSize = oFile.Size
        Exit Function
L_Error:
        GetFileSize = -1
    End Function
    '
    Public Function TestSosuu(ByRef num As Short) As Boolean
        ' Prints the primes from 2 to num to debug output, ten per line. The function itself
        ' always returns False.
        Dim i As Short
        Dim n As Short
        n = 0
        For i = 2 To num
            If IsSosuu(i) = True Then
                System.Diagnostics.Debug.Write(VB6.TabLayout(i, TAB()))
                n = n + 1
                If n = 10 Then
                    System.Diagnostics.Debug.Print("")
                    n = 0
                End If
            End If
            ' DoEvents keeps the window responsive while a large range is being scanned.
            System.Windows.Forms.Application.DoEvents()
        Next
    End Function
    ''' <summary>
    ''' Trial division. For 9, the test at i = 3 gives 9 \ 3 * 3 = 9, so it exits with the default
    ''' False. Any num below 3 skips the loop and returns True.
    ''' </summary>
    Public Function IsSosuu(ByRef num As Short) As Boolean
        Dim i As Short
        For i = 2 To num - 1
            If (num \ i) * i = num Then Exit Function
        Next
        IsSosuu = True
    End Function
    '
    ' Get Byte Length on File
    '
    Public Function GetLenOnFile(ByRef s As String)
        ' In VB.NET both iUBound and iLBound are Short. A string over 16384 characters gives an
        ' upper bound above 32767 and overflows.
        Dim i As Short, lCnt As Short
        Dim iUBound, iLBound As Short
        ' UTF-16 bytes with zero bytes dropped. "A" gives 41 00, which counts 1, and U+3042 gives
        ' 42 30, which counts 2. An empty string yields an empty array, so the loop does not run
        ' and the result is 0.
        ByteBuf = System.Text.Encoding.Unicode.GetBytes(s)
        iLBound = LBound(ByteBuf)
        iUBound = UBound(ByteBuf)
        lCnt = 0
        For i = iLBound To iUBound
            If ByteBuf(i) <> 0 Then lCnt = lCnt + 1
        Next
        GetLenOnFile = lCnt
    End Function
    '
    ' Select ComboBox item
    '
    Public Function SelComboBoxItem(ByRef comb As ComboBox, ByVal s As String) As Short
        ' Returns the index of the first exact text match and selects it. With no match it selects
        ' item 0 and returns 0, the same as a match at index 0. An empty list makes setting
        ' SelectedIndex to 0 throw.
        Dim i As Short
        With comb
            For i = 0 To .Items.Count - 1
                If VB6.GetItemString((comb), i) = s Then
                    SelComboBoxItem = i
                    .SelectedIndex = i
                    Exit Function
                End If
            Next
            .SelectedIndex = 0
        End With
    End Function
    '
    '	Get String Table
    '
    Public Function GetStrTbl(ByRef str_Renamed As String) As String
        ' gStrCtrl must be assigned before this is called, or the call fails with
        ' NullReferenceException. The other GetStr helpers depend on their own tables the same
        ' way.
        GetStrTbl = gStrCtrl.GetStrTbl(str_Renamed)
    End Function
    '
    '	Get String Table for Alarm
    '
    Public Function GetStrTblAlm(ByRef str_Renamed As String) As String
        GetStrTblAlm = gStrCtrlAlm.GetStrTbl(str_Renamed)
    End Function
    '
    '	Get String Table for Measure
    '
    Public Function GetStrTblMea(ByRef str_Renamed As String) As String
        GetStrTblMea = gStrCtrlMea.GetStrTbl(str_Renamed)
    End Function

    '
    '	Get String Table for Spline
    '
    Public Function GetStrTblTip(ByRef str_Renamed As String) As String
        GetStrTblTip = gStrCtrlTip.GetStrTbl(str_Renamed)
    End Function
    '
    '	Get String Table for Graph Form
    '
    Public Function GetStrGraph(ByRef str_Renamed As String) As String
        GetStrGraph = gStrCtrlGraph.GetStrTbl(str_Renamed)
    End Function
    '
    '	Get String Table for Continue Form
    '
    Public Function GetStrMeaContinue(ByRef str_Renamed As String) As String
        GetStrMeaContinue = gStrCtrlMeaContinue.GetStrTbl(str_Renamed)
    End Function
    '
    '	Get String Table for Spline Form
    '
    Public Function GetStrSpline(ByRef str_Renamed As String) As String
        GetStrSpline = gStrCtrlSpline.GetStrTbl(str_Renamed)
    End Function
    '
    '	 Make string(Repalce Control String)
    '
    Public Function MakeStr(ByVal format_Renamed As String, ByVal str1 As String, ByVal str2 As String)
        ' <#1> is replaced first, so any "<#2>" inside str1 is then replaced by str2. For example,
        ' "Port <#1>, <#2> bps" with "3" and "9600" gives "Port 3, 9600 bps".
        format_Renamed = Replace(format_Renamed, "<#1>", str1)
        format_Renamed = Replace(format_Renamed, "<#2>", str2)
        MakeStr = format_Renamed
    End Function
    '
    '	Initilize String to Common Lib's str
    '
    Public Function CommonLibStrInit() As Short
        ' This must run after gStrCtrl is assigned and before any message helper is used. Only
        ' slots 1 to 12 are filled, and each key is the literal text "CommonLibStr(n)".
        CommonLibStr(1) = GetStrTbl("CommonLibStr(1)")
        CommonLibStr(2) = GetStrTbl("CommonLibStr(2)")
        CommonLibStr(3) = GetStrTbl("CommonLibStr(3)")
        CommonLibStr(4) = GetStrTbl("CommonLibStr(4)")
        CommonLibStr(5) = GetStrTbl("CommonLibStr(5)")
        CommonLibStr(6) = GetStrTbl("CommonLibStr(6)")
        CommonLibStr(7) = GetStrTbl("CommonLibStr(7)")
        CommonLibStr(8) = GetStrTbl("CommonLibStr(8)")
        CommonLibStr(9) = GetStrTbl("CommonLibStr(9)")
        CommonLibStr(10) = GetStrTbl("CommonLibStr(10)")
        CommonLibStr(11) = GetStrTbl("CommonLibStr(11)")
        CommonLibStr(12) = GetStrTbl("CommonLibStr(12)")
    End Function
End Module
