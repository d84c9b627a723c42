' Loads a UTF-16 parameter definition file into a fixed table of parameter records, then serves
' those records by index or by parameter number. Each line is split by the shared line-field
' parser. Only lines with exactly ten fields become records; any other non-empty line stops the
' read with code 2, and a runtime error gives code 1. The selective reader also filters lines by a
' key array, by the level set through SetSuperUserMode, and by a product-based hidden mode, and
' masks some names. After a read, mnItem holds the record count that SearchIndex and delItem rely
' on.
Option Strict Off
Option Explicit On
Friend Class clsDefFileHyb
    ''' <summary>
    ''' Both readers share this parser, so GetField always returns fields of the line most recently
    ''' passed to Analize.
    ''' </summary>
    Private lf As New clsLineFieldHyb
    Private prof As New Profile

    ''' <summary>
    ''' Holds one ten-field line, stored in file field order from 1 (group) to 10 (help text).
    ''' </summary>
    Private Structure ParaItem
        Public sGrp As String
        Public iNum As Short
        Public sName As String
        Public lMin As Integer
        Public lMax As Integer
        Public dMulti As Double
        Public iSpecial As Short
        Public iSuperUser As Short
        Public sUnit As String
        Public sHelp As String
    End Structure

    Private Const INI_FILE_NAME As String = "\HybridWin.ini"
    Const PARA_LIST_MAX As Short = 1000
    ''' <summary>
    ''' Has indexes 0 to PARA_LIST_MAX, which is 1001 slots. A file with more valid lines raises an
    ''' index error, which the readers' handlers turn into return code 1.
    ''' </summary>
    Private ParaList(PARA_LIST_MAX) As ParaItem
    ''' <summary>
    ''' Counts the valid records at the front of ParaList. Each read resets it to 0 and sets it only
    ''' on success, so a failed read reports 0 items.
    ''' </summary>
    Public mnItem As Short
    ''' <summary>
    ''' Stays 0 until SetSuperUserMode is called. ReadFileSelItem compares field 8 of each line
    ''' against it.
    ''' </summary>
    Private miSuperUser As Short

    Private Const DISP_USER As Short = 0          '0 bit
    Private Const DISP_USER_H_MASK As Short = 1  '1 bit
    Private Const SUPER_USER As Short = 2         '2 bit

    Private Const LABEL_NON As String = "Label_Non"


    'repwork-12-0299
    'read level0 hidden mode
    Private Level0HiddenProds() As String = {"EY01", "EY06", "EY10"}

    Private Sub Class_Initialize_Renamed()
        ' These settings, including the space/tab and quote/marker strings, fix how every line is
        ' split in both readers.
        lf.Initialize(180, 10, " " & vbTab, """", "//,#,!,'")
        Call StrInit()

        ' Cached once per instance. When it is true, the multiplier field's '.' is changed to ','
        ' before CDbl, so a comma-decimal culture reads "0.5" as 0.5 instead of misparsing it.
        bDecimalComma = getDecimalComma()
    End Sub

    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub

    ''' <summary>
    ''' Only indexes 1 and 2 are filled, by StrInit. They are the masking texts used by
    ''' ReadFileSelItem.
    ''' </summary>
    Private defFileHybStr(20) As String
    Private bDecimalComma As Boolean = False

    Public Function getStrLabelNon() As String
        Return LABEL_NON
    End Function

    ''' <summary>
    ''' Returns 0 on success, 1 on any runtime error (missing file, unconvertible number, table
    ''' overflow), and 2 at the first line whose field count is neither 0 nor 10. Records stored
    ''' before a code-2 line stay in ParaList, but mnItem remains 0.
    ''' </summary>
    Public Function ReadFile(ByRef sFileName As String) As Short
        On Error GoTo err_ReadFile

        'repwork-12-0299
        Dim sFieldCnt As String

        Dim nIndex As Short = 0

        Dim f As Short = FreeFile()

        mnItem = 0 'repwork-11-0253

        'unicode-rep
        Dim buf() As Byte = New Byte(FileLen(sFileName) - 1) {}
        Dim fileNo As Integer = FreeFile()
        FileOpen(fileNo, sFileName, OpenMode.Binary, OpenAccess.Read)
        FileGet(fileNo, buf)
        FileClose(fileNo)
        ' The whole file is decoded as UTF-16 little-endian, and GetString keeps a leading
        ' byte-order mark as the first character of line one.
        Dim strData As String = System.Text.Encoding.Unicode.GetString(buf)
        ' The split uses CR LF only, so a file with bare LF line ends arrives as a single line.
        Dim sBuf() As String = Split(strData, vbCrLf)

        ' UBound is the last index, so the loop also visits the empty element that follows a final
        ' CR LF.
        Dim nLineCount As Short = UBound(sBuf)
        Dim i As Short
        Dim TempStr As String

        For i = 0 To nLineCount
            sFieldCnt = CStr(lf.Analize(sBuf(i)))

            ' sFieldCnt is a string, and with Option Strict Off it is compared numerically, so
            ' "10" matches 10. Lines with zero fields are skipped silently.
            If sFieldCnt = 10 Then
                With ParaList(nIndex)
                    .sGrp = lf.GetField(1)
                    .iNum = CShort(lf.GetField(2))
                    .sName = lf.GetField(3) 'repwork-11-0301
                    .lMin = lf.GetField(4)
                    .lMax = lf.GetField(5) '>8
                    TempStr = lf.GetField(6)
                    If bDecimalComma Then
                        TempStr = TempStr.Replace(".", ",")
                    End If
                    .dMulti = CDbl(TempStr)
                    .iSpecial = CShort(lf.GetField(7))
                    .iSuperUser = CShort(lf.GetField(8))
                    .sUnit = lf.GetField(9)
                    ' The literal two-character text \n in the help field becomes a real line
                    ' break.
                    .sHelp = Replace(lf.GetField(10), "\n", vbCrLf)

                    nIndex = nIndex + 1
                End With
            ElseIf sFieldCnt > 0 Then
                ReadFile = 2
                Exit Function
            End If
        Next i

        FileClose(f)
        mnItem = nIndex
        Exit Function

err_ReadFile:
        ReadFile = 1
    End Function

    ''' <summary>
    ''' Uses the same file format and return codes as ReadFile but stores only selected lines.
    ''' sKeyAry and iLevels are indexed by parameter number (field 2), so they must cover every
    ''' number in the file or the read fails with code 1.
    ''' </summary>
    Public Function ReadFileSelItem(ByRef sFileName As String, _
                        ByRef sKeyAry() As String, ByRef sExcept As String, ByVal iLevels() As Short) As Short
        On Error GoTo err_ReadFileSelItem

        Dim sFieldCnt As String
        Dim nIndex As Short = 0
        Dim bNon As Boolean

        Dim f As Short = FreeFile()

        mnItem = 0 'repwork-11-0253

        ' Passing LABEL_NON as sExcept disables the key test and makes masking replace the whole
        ' name.
        If sExcept = LABEL_NON Then bNon = True

        'System defFile language setting 
        Dim nLangSetting As String
        Dim sIniFile As String

        ' Get Language settings
        sIniFile = My.Application.Info.DirectoryPath + INI_FILE_NAME
        If prof.SetFilePath(sIniFile) = False Then
            MsgFatalError("System definition file is not found.")
        End If
        ' A setting of "1" selects the Japanese folder; any other value, including a missing one,
        ' selects English. ChDir changes the process working directory, so a relative sFileName
        ' resolves inside the chosen folder.
        nLangSetting = prof.ReadValue("user", "LanguageSetting")
        Select Case nLangSetting
            Case "0"
                ChDir(My.Application.Info.DirectoryPath & "\Parameter\English")
            Case "1"
                ChDir(My.Application.Info.DirectoryPath & "\Parameter\Japanese")
            Case Else
                ChDir(My.Application.Info.DirectoryPath & "\Parameter\English")
        End Select

        'unicode-rep
        Dim buf() As Byte = New Byte(FileLen(sFileName) - 1) {}
        Dim fileNo As Integer = FreeFile()
        FileOpen(fileNo, sFileName, OpenMode.Binary, OpenAccess.Read)
        FileGet(fileNo, buf)
        FileClose(fileNo)
        Dim strData As String = System.Text.Encoding.Unicode.GetString(buf)
        Dim sBuf() As String = Split(strData, vbCrLf)

        Dim nLineCount As Short = UBound(sBuf)
        Dim i As Short
        Dim TempStr As String

        For i = 0 To nLineCount
            sFieldCnt = CStr(lf.Analize(sBuf(i)))

            If sFieldCnt = 10 Then
                ' And binds tighter than Or, so bNon alone satisfies the first group. Neither And
                ' nor Or short-circuits, so sKeyAry is indexed even when bNon is true. Example:
                ' number 5, sKeyAry(5)="A", sExcept="B", field 8 = 1, miSuperUser = 2, hidden mode
                ' off; the line is kept. If sKeyAry(5)="" instead, it is dropped.
                If (bNon Or sKeyAry(lf.GetField(2)) <> "" And sKeyAry(lf.GetField(2)) <> sExcept) And _
                   lf.GetField(8) <= miSuperUser And _
                    Not (getLevel0HiddenEnb() = True And iLevels(lf.GetField(2)) = 0) Then

                    With ParaList(nIndex)
                        .sGrp = lf.GetField(1)
                        .iNum = CShort(lf.GetField(2))
                        .sName = lf.GetField(3)
                        .lMin = lf.GetField(4)
                        .lMax = lf.GetField(5)
                        TempStr = lf.GetField(6)
                        If bDecimalComma Then
                            TempStr = TempStr.Replace(".", ",")
                        End If
                        .dMulti = CDbl(TempStr)
                        .iSpecial = CShort(lf.GetField(7))
                        .iSuperUser = CShort(lf.GetField(8))
                        .sUnit = lf.GetField(9)
                        .sHelp = Replace(lf.GetField(10), "\n", vbCrLf)
                        ''repwork-#84-e
                        If .iSuperUser = MODE_USER And miSuperUser = MODE_USER Then
                            'repwork-11-0321
                            If bNon = True Then
                                ' Reached when both the entry level and the current level equal
                                ' MODE_USER. The entry stays listed, but its unit becomes "-" and
                                ' its help is replaced. Without LABEL_NON the first six characters
                                ' of the name are kept, so "P012 Speed" becomes "P012 S" followed
                                ' by defFileHybStr(1).
                                .sName = defFileHybStr(1)
                            Else
                                .sName = Left(.sName, 6) + defFileHybStr(1)
                            End If
                            .sUnit = "-"
                            .sHelp = defFileHybStr(2)
                        End If
                        nIndex = nIndex + 1
                    End With
                End If
            ElseIf sFieldCnt > 0 Then
                ' As in ReadFile, records already stored remain, but mnItem stays 0.
                ReadFileSelItem = 2
                Exit Function
            End If
        Next i

        FileClose(f)
        mnItem = nIndex
        Exit Function

err_ReadFileSelItem:
        ReadFileSelItem = 1
    End Function

    'repwork-12-0299
    'read level0 hidden mode

    'sub-item hidden
    Public Function getLevel0HiddenEnb()
        ' Returns True only when both global flags are False and the first four characters of
        ' gsCrRomType equal an entry of Level0HiddenProds. A value that is Nothing or shorter than
        ' four characters gives False.
        If gbVlcMode = False And gbOffLine = False Then
            If Not IsNothing(gsCrRomType) Then
                If Not gsCrRomType.Length < 4 Then
                    Dim sProduct As String = gsCrRomType.Substring(0, 4)
                    For Each product As String In Level0HiddenProds
                        If sProduct = product Then
                            Return True
                        End If
                    Next product
                End If
            End If
        End If
        Return False
    End Function

    Public Function GetItem(ByRef nIndex As Short, ByRef sGrp As String, _
                  ByRef iNum As Short, ByRef sName As String, ByRef lMin As Integer, _
                  ByRef lMax As Integer, ByRef dMulti As Double, _
                  ByRef iSpecial As Short, _
                  ByRef sUnit As String) As Short

        ' nIndex is not checked against mnItem, so an index past the count returns whatever that
        ' slot holds.
        With ParaList(nIndex)
            sGrp = .sGrp
            iNum = .iNum
            sName = .sName
            lMin = .lMin
            lMax = .lMax
            dMulti = .dMulti
            iSpecial = .iSpecial
            sUnit = .sUnit
        End With
    End Function

    Public Function GetItemId(ByRef nIndex As Short, ByRef sGrp As String, _
                  ByRef iNum As Short) As Short
        With ParaList(nIndex)
            sGrp = .sGrp
            iNum = .iNum
        End With
    End Function

    Public Function GetHelp(ByRef nIndex As Short) As String
        GetHelp = ParaList(nIndex).sHelp
    End Function

    Public Function SearchIndex(ByRef iNum As Short) As Short
        Dim i As Short
        ' Only the first mnItem slots are scanned; the first match wins, and no match gives -1.
        For i = 0 To mnItem - 1
            If iNum = ParaList(i).iNum Then Exit For
        Next i
        SearchIndex = i
        If i >= mnItem Then SearchIndex = -1
    End Function

    Public Function SetMinMax(ByRef iMin() As Short, ByRef iMax() As Short)
        ' Writes limits into every slot, including unused ones, looking them up by each slot's
        ' parameter number. With Resume Next, a slot whose iNum falls outside the arrays keeps its
        ' old limits.
        On Error Resume Next
        Dim i As Short
        For i = 0 To PARA_LIST_MAX
            With ParaList(i)
                .lMin = iMin(.iNum)
                .lMax = iMax(.iNum)
            End With
        Next i
    End Function

    Public Function SetItem(ByRef nIndex As Short, ByRef iNum As Short, _
                  ByRef sName As String, ByRef lMin As Integer, ByRef lMax As Integer, _
                  ByRef dMulti As Double, ByRef iSpecial As Short, _
                  ByRef sUnit As String) As Short

        If nIndex = 3 Then
            nIndex = nIndex 'TEST
        End If

        ' Overwrites the slot in place and leaves sGrp, iSuperUser, sHelp and mnItem unchanged.
        With ParaList(nIndex)
            .iNum = iNum
            .sName = sName
            .lMin = lMin
            .lMax = lMax
            .dMulti = dMulti
            .iSpecial = iSpecial
            .sUnit = sUnit
        End With
    End Function

    Public Function cnvSpecial(ByVal iBaseAry() As Integer, ByVal iCnvAry() As Integer)
        Dim i As Integer
        Dim j As Integer
        Dim iBase As Integer
        Dim iCnv As Integer

        ' Pairs iBaseAry(j) with iCnvAry(j) and applies the pairs in order, so they chain. With
        ' base {1,2} and cnv {2,3}, an original 1 ends as 3, because the second pass sees the 2
        ' the first pass produced.
        For j = 0 To UBound(iBaseAry)
            iBase = iBaseAry(j)
            iCnv = iCnvAry(j)

            For i = 0 To PARA_LIST_MAX
                If (ParaList(i).iSpecial = iBase) Then ParaList(i).iSpecial = CShort(iCnv)
            Next i
        Next

    End Function

    Public Function delItem(ByVal iRow As Integer) As Short
        Dim i As Integer

        'change through the data
        For i = iRow To Math.Min(mnItem, PARA_LIST_MAX - 1)
            ' Each slot from iRow upward takes the next slot's values, shifting later records down
            ' by one. The bound PARA_LIST_MAX - 1 keeps i + 1 inside the array.
            With ParaList(i)
                .sGrp = ParaList(i + 1).sGrp
                .iNum = ParaList(i + 1).iNum
                .sName = ParaList(i + 1).sName
                .lMin = ParaList(i + 1).lMin
                .lMax = ParaList(i + 1).lMax
                .dMulti = ParaList(i + 1).dMulti
                .iSpecial = ParaList(i + 1).iSpecial
                .iSuperUser = ParaList(i + 1).iSuperUser
                .sUnit = ParaList(i + 1).sUnit
                .sHelp = ParaList(i + 1).sHelp
            End With
        Next i
        mnItem -= 1
    End Function

    ''' <summary>
    ''' Must be called before ReadFileSelItem, which uses this level both for filtering and for
    ''' masking.
    ''' </summary>
    Public Sub SetSuperUserMode(ByRef iSuperUser As Short)
        miSuperUser = iSuperUser
    End Sub

    ''' <summary>
    ''' Loads the two localized masking texts by their table keys, once, from the constructor.
    ''' </summary>
    Private Function StrInit() As Short
        defFileHybStr(1) = GetStrTbl("defFileHybStr(1)")
        defFileHybStr(2) = GetStrTbl("defFileHybStr(2)")
    End Function

End Class
