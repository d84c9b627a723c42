Option Explicit On
''' <summary>
''' Controller register addresses. InitOilconAdr must run first; until then every address reads 0.
''' </summary>
Module stdOilCon
    Public Structure typCsv
        Dim lFileNum As Integer
        Dim lDataNum As Integer
        Dim sTitleAry As String
        Dim sFileDatas() As String
        Dim sFileName As String
        Dim sFileExt As String
    End Structure

    ''' <summary>
    ''' Both are set from hex literals: &amp;H65 is 101 and &amp;H66 is 102. These are the same
    ''' numbers that ADR_EE_ALARM_CODE1 and ADR_EE_ALARM_CODE2 receive.
    ''' </summary>
    Public ADR_ALM1 As Short
    Public ADR_ALM2 As Short
    ''' <summary>
    ''' Being a Const, this value is fixed at compile time. Unlike the ADR_ fields, it already holds
    ''' 138 before InitOilconAdr runs, and it is the same for every model.
    ''' </summary>
    Public Const SPE_U_UNTEN_MODE As Short = 138
    Public ADR_S_PROG_REV As Short
    ''' <summary>
    ''' Of the live drive addresses, only the mode mask is shared by all models. The others here are
    ''' set only when iAppNum is 0, 9, 10, 11 or 12.
    ''' </summary>
    Public ADR_DRIVE_MODE_MASK As Short
    Public ADR_DRIVE_MODE As Short
    Public ADR_DRIVE_VALUE_FIX As Short
    Public ADR_DRIVE_VALUE_OFFSET As Short
    Public ADR_DRIVE_VALUE_PER As Short
    Public ADR_DRIVE_VALUE_WAIT As Short

    Public ADR_EE_DRIVE_MODE_MASK As Short
    Public ADR_EE_DRIVE_MODE As Short
    Public ADR_EE_DRIVE_VALUE_FIX As Short
    Public ADR_EE_DRIVE_VALUE_OFFSET As Short
    Public ADR_EE_DRIVE_VALUE_PER As Short
    Public ADR_EE_DRIVE_VALUE_WAIT As Short

    ''' <summary>
    ''' InitOilconAdr fills these as one consecutive run in declaration order, from
    ''' ADR_EE_ALARM_CODE0 = 100 up to ADR_EE_ALARM_COMP_T = 121.
    ''' </summary>
    Public ADR_EE_ALARM_CODE0 As Short
    Public ADR_EE_ALARM_CODE1 As Short
    Public ADR_EE_ALARM_CODE2 As Short
    Public ADR_EE_ALARM_CODE3 As Short
    Public ADR_EE_ALARM_CODE4 As Short
    Public ADR_EE_ALARM_CODE5 As Short
    Public ADR_EE_ALARM_CODE6 As Short
    Public ADR_EE_ALARM_CODE7 As Short
    Public ADR_EE_ALARM_CODE8 As Short
    Public ADR_EE_ALARM_CODE9 As Short
    Public ADR_EE_ALARM_TH_SYNC As Short
    Public ADR_EE_ALARM_TH_OUT As Short
    Public ADR_EE_ALARM_TH_ROOM As Short
    Public ADR_EE_ALARM_TH_IN As Short
    Public ADR_EE_ALARM_TH_TSH As Short
    Public ADR_EE_ALARM_TH_GYO As Short
    Public ADR_EE_ALARM_TH_EV As Short
    Public ADR_EE_ALARM_FREQ As Short
    Public ADR_EE_ALARM_EV As Short
    Public ADR_EE_ALARM_VDC As Short
    Public ADR_EE_ALARM_IDC As Short
    Public ADR_EE_ALARM_COMP_T As Short

    ''' <summary>
    ''' The ADR9 block is 256 (&amp;H100), 527 and 817. The ADR10 block is derived from it, so these
    ''' three must be assigned before the ADR10 lines run.
    ''' </summary>
    Public ADR9_EE_ALARM_HISTORY_NO As Short
    Public ADR9_EE_WARNING_HISTORY_NO As Short
    Public ADR9_EE_ERRREC_END As Short
    Public ADR10_EE_ALARM_HISTORY_NO As Short
    Public ADR10_EE_WARNING_HISTORY_NO As Short
    Public ADR10_EE_ERRREC_END As Short

    ''' <summary>
    ''' Addresses shared by all models are set first, then the per-model ones by iAppNum. An unknown
    ''' iAppNum leaves the per-model addresses as they were.
    ''' </summary>
    Public Sub InitOilconAdr(ByRef iAppNum As Short)
        ADR_ALM1 = &H65S
        ADR_ALM2 = &H66S
        ADR_EE_DRIVE_MODE_MASK = &H2CS
        ' &H158 is 344. The matching EE mask at &H2C is 44, so the two masks sit 300 apart.
        ADR_DRIVE_MODE_MASK = &H158S
        ADR_EE_ALARM_CODE0 = 100S
        ADR_EE_ALARM_CODE1 = 101S
        ADR_EE_ALARM_CODE2 = 102S
        ADR_EE_ALARM_CODE3 = 103S
        ADR_EE_ALARM_CODE4 = 104S
        ADR_EE_ALARM_CODE5 = 105S
        ADR_EE_ALARM_CODE6 = 106S
        ADR_EE_ALARM_CODE7 = 107S
        ADR_EE_ALARM_CODE8 = 108S
        ADR_EE_ALARM_CODE9 = 109S
        ADR_EE_ALARM_TH_SYNC = 110S
        ADR_EE_ALARM_TH_OUT = 111S
        ADR_EE_ALARM_TH_ROOM = 112S
        ADR_EE_ALARM_TH_IN = 113S
        ADR_EE_ALARM_TH_TSH = 114S
        ADR_EE_ALARM_TH_GYO = 115S
        ADR_EE_ALARM_TH_EV = 116S
        ADR_EE_ALARM_FREQ = 117S
        ADR_EE_ALARM_EV = 118S
        ADR_EE_ALARM_VDC = 119S
        ADR_EE_ALARM_IDC = 120S
        ADR_EE_ALARM_COMP_T = 121S
        ADR9_EE_ALARM_HISTORY_NO = &H100S
        ADR9_EE_WARNING_HISTORY_NO = 527
        ADR9_EE_ERRREC_END = 817
        ' The second history block sits 144 registers after the first, e.g. 256 + 144 = 400, 527 +
        ' 144 = 671 and 817 + 144 = 961.
        ADR10_EE_ALARM_HISTORY_NO = ADR9_EE_ALARM_HISTORY_NO + 144S
        ADR10_EE_WARNING_HISTORY_NO = ADR9_EE_WARNING_HISTORY_NO + 144S
        ADR10_EE_ERRREC_END = ADR9_EE_ERRREC_END + 144S
        ' iAppNum is passed ByRef but is only read here; the caller's variable is never changed.
        Select Case iAppNum
            Case 0
                ADR_S_PROG_REV = 237S
                ADR_DRIVE_MODE = 380S
                ADR_DRIVE_VALUE_FIX = 381S
                ADR_DRIVE_VALUE_OFFSET = 382S
                ADR_DRIVE_VALUE_PER = 383S
                ' For this model WAIT and OFFSET share one address, both live and in EE.
                ADR_DRIVE_VALUE_WAIT = 382S
                ' The EE drive addresses are the live ones minus 300. For example, 380 - 300 = 80
                ' and 383 - 300 = 83.
                ADR_EE_DRIVE_MODE = 80S
                ADR_EE_DRIVE_VALUE_FIX = 81S
                ADR_EE_DRIVE_VALUE_OFFSET = 82S
                ADR_EE_DRIVE_VALUE_PER = 83S
                ADR_EE_DRIVE_VALUE_WAIT = 82S
            ' Here WAIT has its own address, 388 live and 88 in EE, separate from OFFSET at 392
            ' and 92. The minus-300 rule still holds, e.g. 390 - 300 = 90.
            Case 9
                ADR_S_PROG_REV = 244S
                ADR_DRIVE_MODE = 390S
                ADR_DRIVE_VALUE_FIX = 391S
                ADR_DRIVE_VALUE_OFFSET = 392S
                ADR_DRIVE_VALUE_PER = 393S
                ADR_DRIVE_VALUE_WAIT = 388S
                ADR_EE_DRIVE_MODE = 90S
                ADR_EE_DRIVE_VALUE_FIX = 91S
                ADR_EE_DRIVE_VALUE_OFFSET = 92S
                ADR_EE_DRIVE_VALUE_PER = 93S
                ADR_EE_DRIVE_VALUE_WAIT = 88S
            ' Models 10 to 12 use the same map as model 9.
            Case 10, 11, 12
                ADR_S_PROG_REV = 244S
                ADR_DRIVE_MODE = 390S
                ADR_DRIVE_VALUE_FIX = 391S
                ADR_DRIVE_VALUE_OFFSET = 392S
                ADR_DRIVE_VALUE_PER = 393S
                ADR_DRIVE_VALUE_WAIT = 388S
                ADR_EE_DRIVE_MODE = 90S
                ADR_EE_DRIVE_VALUE_FIX = 91S
                ADR_EE_DRIVE_VALUE_OFFSET = 92S
                ADR_EE_DRIVE_VALUE_PER = 93S
                ADR_EE_DRIVE_VALUE_WAIT = 88S
            ' For an unknown model, no per-model field is assigned. If no earlier call set them,
            ' they stay 0.
            Case Else
        End Select
        ' The list is rebuilt on every call and holds one entry.
        ReDim SPE8_ROM(0)
        SPE8_ROM(0) = "SQ00xx01"
    End Sub

    ''' <summary>
    ''' This array is Nothing until InitOilconAdr has run. JudgeSpeRom reads element 0 of it.
    ''' </summary>
    Public SPE8_ROM() As String
    ''' <summary>
    ''' sRom is taken ByRef but is only compared, never assigned.
    ''' </summary>
    Public Function JudgeSpeRom(ByRef sRom As String) As Boolean
        On Error Resume Next
        ' The result starts False, so any string other than the one entry yields False.
        Dim bRet As Boolean = False
        ' Exact, case-sensitive comparison against the single entry.
        If sRom = SPE8_ROM(0) Then
            bRet = True
        End If
        ' The result is returned by assigning to the function name rather than with a Return
        ' statement.
        JudgeSpeRom = bRet
    End Function
End Module
