''' <summary>
''' Loads alarm trouble descriptions from a UTF-16 text file in a language folder chosen by the
''' HybridWin.ini setting. Each detect line starts a new alarm record, and the cause lines after it
''' add cause and remedy pairs to that record. Construction sets the type and usage codes and
''' allocates 101 empty records. getMeaDataInfo then looks up a code case-insensitively and returns
''' copies of what ReadFile stored.
''' </summary>
Class clsTroubleDataInfo
    Private lf As New clsLineFieldHyb
    Private prof As New Profile
    Private Const STR_END As String = ","

    '種類
    Public TYPE_DETECT As Short
    Public TYPE_CAUSE As Short

    '用途
    Public PRODUCT_ECO As Short     'ECO
    Public PRODUCT_SUT As Short     'SET UP
    Public PRODUCT_INJ As Short     'IJC
    Public PRODUCT_AKZ As Short     'FENBELIX

    Private Const INFO_NUM As Short = 15
    ''' <summary>
    ''' Sixteen Nothing entries, cloned as the causes and steps result when no record matches.
    ''' </summary>
    Dim sNoData(15) As String

    ''' <summary>
    ''' Holds indexes 0 to ALM_CODE_MAX after ReleaseInfo. ReadFile fills them in file order.
    ''' </summary>
    Dim tAlmCode() As TYPE_TroubleInfo
    Const ALM_CODE_MAX As Short = 100
    Const INI_FILE_NAME As String = "\HybridWin.ini"

    Public mnItem As Short

    ''' <summary>
    ''' Causes and steps share an index, so sSteps(k) is the remedy for sCauses(k), with up to 16
    ''' pairs per alarm.
    ''' </summary>
    Private Structure TYPE_TroubleInfo       'TYPE_TroubleInfo
        Dim sAlarmCode As String
        Dim sDetect As String
        <VBFixedArray(15)> Dim sCauses() As String
        <VBFixedArray(15)> Dim sSteps() As String
        ''' <summary>
        ''' VBFixedArray does not allocate the arrays, so each record needs this ReDim before
        ''' ReadFile writes causes into it.
        ''' </summary>
        Sub Initialize()
            ReDim sCauses(15)
            ReDim sSteps(15)
        End Sub
    End Structure


    Private Sub Class_Initialize_Renamed()
        'テキストファイル解析用
        lf.Initialize(180, 10, " " & vbTab, """", "//,#,!,'")

        '用途
        PRODUCT_ECO = 0     'ECO
        PRODUCT_SUT = 1     'SET UP
        PRODUCT_INJ = 2     'IJC
        PRODUCT_AKZ = 3     'FENBELIX

        '種類
        TYPE_DETECT = 0
        TYPE_CAUSE = 1

        'メモリの確保
        ReleaseInfo()
    End Sub

    Sub New()
        Class_Initialize_Renamed()
    End Sub

    ''' <summary>
    ''' Replaces every record with a fresh empty one, discarding anything loaded.
    ''' </summary>
    Public Sub ReleaseInfo()
        Dim i As Integer

        ReDim tAlmCode(ALM_CODE_MAX)
        For i = 0 To ALM_CODE_MAX
            tAlmCode(i).Initialize()
        Next
    End Sub


    ''' <summary>
    ''' Starts from empty results and scans all records, so a later matching record overwrites an
    ''' earlier one. On a match, sAlarmCode takes the stored spelling.
    ''' </summary>
    Sub getMeaDataInfo(ByRef sAlarmCode As String, ByRef iSuperUser As Short, ByRef sDetect As String, ByRef sCauses() As String, ByRef sSteps() As String)
        Dim i As Short

        sDetect = ""
        sCauses = CType(sNoData.Clone(), String())
        sSteps = CType(sNoData.Clone(), String())

        For i = 0 To UBound(tAlmCode)
            If StrComp(sAlarmCode, tAlmCode(i).sAlarmCode, CompareMethod.Text) = 0 Then
                With tAlmCode(i)
                    sAlarmCode = .sAlarmCode
                    sCauses = CType(.sCauses.Clone(), String())
                    sDetect = .sDetect
                    sSteps = CType(.sSteps.Clone(), String())
                End With
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns 0 on success, 2 when a command line is met, and 1 on any runtime error. Records
    ''' filled before the failure stay in tAlmCode.
    ''' </summary>
    Public Function ReadFile(ByRef sFileName As String, ByRef iMode As Short, ByRef sSelType As String) As Short
        Dim ff As Short
        Dim sType As String
        Dim bData() As Byte
        Dim nFileNo As Integer
        Dim sAllData As String
        Dim sAllDatas() As String
        Dim iLoop2 As Short

        ' Number of causes stored so far in each record, which gives the next free cause slot.
        Dim iCauseCnt() As Short
        ReDim iCauseCnt(ALM_CODE_MAX)

        'データ構造解析用クラス(lf)
        '１：アラームコード
        '　　１ アラームコード
        '　　２ 種類（詳細分類）
        '　　３ 用途
        '　　４ 内容(日本語)
        '２：アラームコード
        '　　１ 種類
        '　　２ 用途
        '　   ３ 方法

        On Error GoTo ERR_

        ff = FreeFile()

        'Parainfo用のバッファ(不足分はReadFile内でREDimする)
        mnItem = 0
        'Get用配列
        'ファイルからデータを取得
        nFileNo = FreeFile()

        '環境設定ファイルが見つからない場合エラーメッセージ表示.アプリ終了
        If prof.SetFilePath(My.Application.Info.DirectoryPath & INI_FILE_NAME) = False Then
            CommonLib.MsgFatalError("System definition file is not found.")
        End If

        '言語取得
        Select Case prof.ReadValue("user", "LanguageSetting")
            Case "0"    '英語
                ChDir(My.Application.Info.DirectoryPath & "\Trouble\English")
            Case "1"    '日本語
                ChDir(My.Application.Info.DirectoryPath & "\Trouble\Japanese")
            Case Else   '異常時(英語へ)
                ChDir(My.Application.Info.DirectoryPath & "\Trouble\English")
        End Select

        ReDim bData(FileLen(sFileName) - 1)
        FileOpen(nFileNo, sFileName, OpenMode.Binary, OpenAccess.Read)
        FileGet(nFileNo, bData)
        FileClose(nFileNo)
        ' The whole file is decoded as UTF-16 little-endian and then split into lines on CRLF.
        sAllData = System.Text.Encoding.Unicode.GetString(bData)

        sAllDatas = Split(sAllData, vbCrLf)

        'トラブル解析の通信と異なる(i)
        Dim iAlmIdx As Short

        'PARA情報カウンタ
        iAlmIdx = -1

        '文字化け対策
        'テキストをSplit(CR)した後の各行に対してテキストファイルの内容を解析
        For iLoop2 = 0 To UBound(sAllDatas)

            ' Type 5 marks a data line and any other positive type aborts with 2. Lines of type
            ' zero or below are skipped. A type that is not numeric raises an error and returns 1.
            sType = lf.Analize(sAllDatas(iLoop2))

            'データ行（コマンドがないもの）
            If CDbl(sType) = 5 Then
                '対象機種とカスタマイズが一致しないデータは読み込まない
                'カスタマイズ判定
                If Not CShort(lf.GetField(3)) > iMode - 1 Then
                    '１：アラームコード　２：種類　３：用途　４：内容(日本語)　５：調整方法
                    Dim sCode, sDetectOrCause, sRemedy, sStep As String
                    Dim iRelation, iKinds As Short
                    ' Reached only when field 3 is below iMode, so iMode 2 keeps usage 0 and 1 and
                    ' skips the rest.
                    sCode = lf.GetField(1)
                    iRelation = CShort(lf.GetField(2))
                    iKinds = CShort(lf.GetField(3))
                    ' A literal \n in the text becomes a line break.
                    sDetectOrCause = Replace(lf.GetField(4), "\n", vbCrLf)
                    sRemedy = Replace(lf.GetField(5), "\n", vbCrLf)

                    ' Only detect lines advance the record index. A cause line before any detect
                    ' line, more than 101 detect lines, or more than 16 causes in one record goes
                    ' out of range and returns 1.
                    If iRelation = TYPE_DETECT Then
                        iAlmIdx = iAlmIdx + 1
                    End If

                    With tAlmCode(iAlmIdx)
                        '異常コード
                        .sAlarmCode = sCode
                        '検知方法
                        Select Case iRelation
                            Case TYPE_DETECT
                                .sDetect = sDetectOrCause
                                '原因
                            Case TYPE_CAUSE
                                ' On a CAUSE line, field 4 is the cause and field 5 is the remedy.
                                .sCauses(iCauseCnt(iAlmIdx)) = sDetectOrCause
                                '解決方法
                                .sSteps(iCauseCnt(iAlmIdx)) = sRemedy
                                ' Advances this record's counter so its next cause line fills the
                                ' following slot.
                                iCauseCnt(iAlmIdx) = iCauseCnt(iAlmIdx) + 1
                        End Select
                    End With

                End If
            ElseIf CDbl(sType) > 0 Then
                'コマンド行はFile Reformatterで文字コードを指定できるので、ファイルは作成できるが、
                'パラメータファイルは読まないため、ここに入った時点でエラーとする。（仕様化されている。)
                GoTo ERR_2
            End If
        Next

        '正常終了
        FileClose(ff)

        Exit Function
        'ファイルの書式がおかしい場合
ERR_2:
        ReadFile = 2
        Exit Function
ERR_:
        'エラー発生時
        ReadFile = 1
        Exit Function

    End Function

End Class
