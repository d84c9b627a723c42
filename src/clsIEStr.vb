' Holds the Japanese and English texts of the Ethernet settings screens in the STR constant and,
' on construction, splits them into two per-language tables that getStr reads by slot number or by
' key. Each line of STR is either a key, a tab and a text, or a continuation line without a tab
' that belongs to the entry above it. Keys ending in _EN go to the English table with the suffix
' removed, and other keyed lines go to the Japanese table, so matching entries of both languages
' end up under the same key and slot. getStr only reads what New and setLang stored.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class clsIEStr
    '定数
    Public Const STR As String = _
        "IEtherStr(1)" & vbTab & "[C11]DHCP有効 ：" & vbCrLf & _
        "IEtherStr(1)_EN" & vbTab & "[C11]DHCP Enabled ：" & vbCrLf & _
        "IEtherStr(2)" & vbTab & "[C13-16]IP アドレス ：" & vbCrLf & _
        "IEtherStr(2)_EN" & vbTab & "[C13-16]IP Address ：" & vbCrLf & _
        "IEtherStr(3)" & vbTab & "[C17-20]Subnet Mask ：" & vbCrLf & _
        "IEtherStr(3)_EN" & vbTab & "[C17-20]Subnet Mask ：" & vbCrLf & _
        "IEtherStr(4)" & vbTab & "[C21-24]Default Gateway ：" & vbCrLf & _
        "IEtherStr(4)_EN" & vbTab & "[C21-24]Default Gateway ：" & vbCrLf & _
        "IEtherStr(5)" & vbTab & "Mac アドレス：" & vbCrLf & _
        "IEtherStr(5)_EN" & vbTab & "Mac Address：" & vbCrLf & _
        "IEtherStr(6)" & vbTab & "[C09]通信指令の入力選択" & vbCrLf & _
        "IEtherStr(6)_EN" & vbTab & "[C09]Input selection for communication commands" & vbCrLf & _
        "IEtherStr(7)" & vbTab & "デジタル入力機能" & vbCrLf & _
        "IEtherStr(7)_EN" & vbTab & "Digital input function" & vbCrLf & _
        "IEtherStr(8)" & vbTab & "起動/ 停止" & vbCrLf & _
        "IEtherStr(8)_EN" & vbTab & "Run/Stop" & vbCrLf & _
        "IEtherStr(9)" & vbTab & "指令値" & vbCrLf & _
        "IEtherStr(9)_EN" & vbTab & "Command Value" & vbCrLf & _
        "IEtherStr(10)" & vbTab & "ハードウェア" & vbCrLf & _
        "IEtherStr(10)_EN" & vbTab & "Hardware" & vbCrLf & _
        "IEtherStr(11)" & vbTab & "通信" & vbCrLf & _
        "IEtherStr(11)_EN" & vbTab & "Communication" & vbCrLf & _
        "IEtherStr(12)" & vbTab & "基本構成" & vbCrLf & _
        "IEtherStr(12)_EN" & vbTab & "Basic Configuration" & vbCrLf & _
        "IEtherStr(13)" & vbTab & "[C10]プロトコル選択 ：" & vbCrLf & _
        "IEtherStr(13)_EN" & vbTab & "[C10]Selected Protocol ：" & vbCrLf & _
        "IEtherStr(14)" & vbTab & "[C12]デバイスID ：" & vbCrLf & _
        "IEtherStr(14)_EN" & vbTab & "[C12]Device ID ：" & vbCrLf & _
        "IEtherStr(15)" & vbTab & "ファームウェアバージョン ：" & vbCrLf & _
        "IEtherStr(15)_EN" & vbTab & "Firmware Version ：" & vbCrLf & _
        "IEtherStr(16)" & vbTab & "ステーション ID ：" & vbCrLf & _
        "IEtherStr(16)_EN" & vbTab & "Station ID ：" & vbCrLf & _
        "IEtherStr(17)" & vbTab & "デバイス名 ：" & vbCrLf & _
        "IEtherStr(17)_EN" & vbTab & "Device Name ：" & vbCrLf & _
        "IEtherStr(18)" & vbTab & "ユニット⇒PC" & vbCrLf & _
        "IEtherStr(18)_EN" & vbTab & "Unit to PC" & vbCrLf & _
        "IEtherStr(19)" & vbTab & "PC⇒ユニット" & vbCrLf & _
        "IEtherStr(19)_EN" & vbTab & "PC to Unit" & vbCrLf & _
        "IEtherStr(20)" & vbTab & "書込み後、電源再投入で変更が有効となります。" & vbCrLf & _
        "IEtherStr(20)_EN" & vbTab & "After writing, the settings are brought into effect by turning the power off and then back on." & vbCrLf & _
        "IEtherStr(21)" & vbTab & "消去" & vbCrLf & _
        "IEtherStr(21)_EN" & vbTab & "Delete" & vbCrLf & _
        "IEtherStr(22)" & vbTab & "選択" & vbCrLf & _
        "IEtherStr(22)_EN" & vbTab & "Select" & vbCrLf & _
        "IEtherStr(23)" & vbTab & "全消去" & vbCrLf & _
        "IEtherStr(23)_EN" & vbTab & "Delete All" & vbCrLf & _
        "IEtherStr(24)" & vbTab & "表示している<#1>パラメータをすべて消去します。" & vbCrLf & _
        "よろしいですか？" & vbCrLf & _
        "IEtherStr(24)_EN" & vbTab & "Clears all visible <#1> parameters. " & vbCrLf & _
        "Is it all right?" & vbCrLf & _
        "IEtherStr(25)" & vbTab & "IPアドレス" & vbCrLf & _
        "IEtherStr(25)_EN" & vbTab & "IP Address" & vbCrLf & _
        "IEtherStr(26)" & vbTab & "書込み中....." & vbCrLf & _
        "IEtherStr(26)_EN" & vbTab & "Writing....." & vbCrLf & _
        "IEtherStr(27)" & vbTab & "項目No." & vbCrLf & _
        "IEtherStr(27)_EN" & vbTab & "Item No." & vbCrLf & _
        "IEtherStr(28)" & vbTab & "選択内容" & vbCrLf & _
        "IEtherStr(28)_EN" & vbTab & "Selected Content" & vbCrLf & _
        "IEtherStr(29)" & vbTab & "接続されているユニットには現在対応していません。" & vbCrLf & _
        "<#1>" & vbCrLf & _
        "IEtherStr(29)_EN" & vbTab & "This is not applicable to the connected unit. " & vbCrLf & _
        "<#1>" & vbCrLf & _
        "IEtherStr(30)" & vbTab & "パラメータ転送中に通信エラーが発生しました。" & vbCrLf & _
        "再度ユニットへのパラメータ転送を実行し、正常に転送を完了してください。" & vbCrLf & _
        "IEtherStr(30)_EN" & vbTab & "The communication fault occurred while transmitting the parameter. Please transmit the parameter to the unit again and complete it successfully. " & vbCrLf & _
        "IEtherStr(31)" & vbTab & "通信エラーが発生しました。 " & vbCrLf & _
        "コントローラとの接続を確認してください。" & vbCrLf & _
        "IEtherStr(31)_EN" & vbTab & "The communication error occurred. " & vbCrLf & _
        "Please confirm the connection with the controller." & vbCrLf & _
        "IEtherStr(32)" & vbTab & "通信エラーが発生しました。 " & vbCrLf & _
        "コントローラとの接続を確認してください。" & vbCrLf & _
        "IEtherStr(32)_EN" & vbTab & "The communication error occurred. " & vbCrLf & _
        "Please confirm the connection with the controller." & vbCrLf & _
        "IEtherStr(33)" & vbTab & "<#1>を正しく入力してください。" & vbCrLf & _
        "書込みは行われませんでした。" & vbCrLf & _
        "IEtherStr(33)_EN" & vbTab & "Please enter <#1> correctly." & vbCrLf & _
        "No write was performed." & vbCrLf & _
        "IEtherStr(34)" & vbTab & "ユニットからパラメータを読み込みます。" & vbCrLf & _
        "よろしいですか？" & vbCrLf & _
        "IEtherStr(34)_EN" & vbTab & "The parameter is read from the unit.  " & vbCrLf & _
        " Is it all right?" & vbCrLf & _
        "IEtherStr(35)" & vbTab & "読込み中....." & vbCrLf & _
        "IEtherStr(35)_EN" & vbTab & "Loading....." & vbCrLf & _
        "IEtherStr(36)" & vbTab & "編集中のデータは消去されます。" & vbCrLf & _
        "終了してもよろしいですか？" & vbCrLf & _
        "IEtherStr(36)_EN" & vbTab & "The data being edited is erased." & vbCrLf & _
        "Do you want to quit ?" & vbCrLf & _
        "IEtherStr(37)" & vbTab & "PQパラメータ" & vbCrLf & _
        "IEtherStr(37)_EN" & vbTab & "PQ Parameter" & vbCrLf & _
        "IEtherStr(38)" & vbTab & "モニター" & vbCrLf & _
        "IEtherStr(38)_EN" & vbTab & "Monitor" & vbCrLf & _
        "IEtherStr(39)" & vbTab & "アラーム" & vbCrLf & _
        "IEtherStr(39)_EN" & vbTab & "Alarm" & vbCrLf & _
        "IEtherStr(40)" & vbTab & "I/O 通信データ選択(S→M)" & vbCrLf & _
        "IEtherStr(40)_EN" & vbTab & "I/O communication data selection (S to M)" & vbCrLf & _
        "IEtherStr(41)" & vbTab & "I/O 通信データ選択(M→S)" & vbCrLf & _
        "IEtherStr(41)_EN" & vbTab & "I/O communication data selection (M to S)" & vbCrLf & _
        "IEtherStr(42)" & vbTab & "システム定義ファイルがありません。" & vbCrLf & _
        "処理を中断します。システム定義ファイルを復旧するか、再度、本ツールのインストールを行ってください。" & vbCrLf & _
        "IEtherStr(42)_EN" & vbTab & "There is no  system definition file. " & vbCrLf & _
        "The process is interrupted. Please restore the system definition file or install this tool again." & vbCrLf & _
        "IEtherStr(43)" & vbTab & "パラメータをコントローラに書き込みます。" & vbCrLf & _
        "よろしいですか？" & vbCrLf & _
        "IEtherStr(43)_EN" & vbTab & "The parameter is written in the unit. " & vbCrLf & _
        " Is it all right?" & vbCrLf & _
        "IEtherStr(44)" & vbTab & "ユーザ選択データセット" & vbCrLf & _
        "IEtherStr(44)_EN" & vbTab & "User-selected data set" & vbCrLf & _
        "IEtherStr(45)" & vbTab & "ファイル保存" & vbCrLf & _
        "IEtherStr(45)_EN" & vbTab & "Save File" & vbCrLf & _
        "IEtherStr(46)" & vbTab & "ファイル読込み" & vbCrLf & _
        "IEtherStr(46)_EN" & vbTab & "Read File" & vbCrLf & _
        "IEtherStr(47)" & vbTab & "テキスト ファイル (*.txt)|*.txt|すべてのファイル (*.*)|*.*" & vbCrLf & _
        "IEtherStr(47)_EN" & vbTab & "Text file (*.txt)|*.txt|All files (*.*)|*.*" & vbCrLf & _
        "IEtherStr(48)" & vbTab & "書き込みモードでファイルをオープンできません。" & vbCrLf & _
        "IEtherStr(48)_EN" & vbTab & "The file can not be opened in the writing mode." & vbCrLf & _
        "IEtherStr(49)" & vbTab & "ファイルの書き込み中にエラーが発生しました。" & vbCrLf & _
        "IEtherStr(49)_EN" & vbTab & "The error occurred while writing the file." & vbCrLf & _
        "IEtherStr(50)" & vbTab & "テキスト ファイル (*.txt)|*.txt|すべてのファイル (*.*)|*.*" & vbCrLf & _
        "IEtherStr(50)_EN" & vbTab & "Text file (*.txt)|*.txt|All files (*.*)|*.*" & vbCrLf & _
        "IEtherStr(51)" & vbTab & "データファイルのフォーマットが異常です。" & vbCrLf & _
        "IEtherStr(51)_EN" & vbTab & "The format of the data file is abnormal." & vbCrLf & _
        "IEtherStr(52)" & vbTab & "コントローラタイプが異なります。" & vbCrLf & _
        "処理を中断します。" & vbCrLf & _
        "IEtherStr(52)_EN" & vbTab & "The controller type is different." & vbCrLf & _
        "The process is interrupted." & vbCrLf & _
        "IEtherStr(53)" & vbTab & "以下のパラメータは書き込めませんでした。" & vbCrLf & _
        "未対応の機種の可能性があります。" & vbCrLf & _
        "処理を中断します。" & vbCrLf & _
        "<#1>" & vbCrLf & _
        "IEtherStr(53)_EN" & vbTab & "The following parameters could not be written. " & vbCrLf & _
        "It may be an unsupported version." & vbCrLf & _
        "The process is interrupted." & vbCrLf & _
        "<#1>" & vbCrLf & _
        "IEtherStr(54)" & vbTab & "<#1>ボタンを押して、ユニットのデータを読み出してください。" & vbCrLf & _
        "IEtherStr(54)_EN" & vbTab & "Press the <#1> button to read the unit data." & vbCrLf & _
        "IEtherStr(55)" & vbTab & "書込みが完了しました。" & vbCrLf & _
        "IEtherStr(55)_EN" & vbTab & "Writing completed." & vbCrLf & _
        "IEtherStr(56)" & vbTab & "接続されているユニットには現在対応していません。" & vbCrLf & _
        "(<#1>)" & vbCrLf & _
        "IEtherStr(56)_EN" & vbTab & "This is not applicable to the connected unit. " & vbCrLf & _
        "(<#1>)" & vbCrLf & _
        "IEtherStr(57)" & vbTab & "ファイル" & vbCrLf & _
        "IEtherStr(57)_EN" & vbTab & "File" & vbCrLf & _
        "IEtherStr(58)" & vbTab & "パラメータ" & vbCrLf & _
        "IEtherStr(58)_EN" & vbTab & "Parameter" & vbCrLf & _
        "IEtherStr(59)" & vbTab & "入力されたサブネットマスクは無効です。サブネットマスクは連続した値である必要があります。有効なマスクを入力してください。" & vbCrLf & _
        "IEtherStr(59)_EN" & vbTab & "You entered an invalid subnet mask.The subnet mask has to be contiguous.Please enter a valid mask." & vbCrLf & _
        "IEtherStr(60)" & vbTab & "読み出したサブネットマスクは無効です。サブネットマスクは連続した値である必要があります。有効なマスクを入力してください。" & vbCrLf & _
        "IEtherStr(60)_EN" & vbTab & "The read subnet mask is invalid.The subnet mask has to be contiguous.Please enter a valid mask." & vbCrLf & _
        "IEtherStr(61)" & vbTab & "イーサネット機能有効" & vbCrLf & _
        "IEtherStr(61)_EN" & vbTab & "Ethernet function enabled" & vbCrLf & _
        "IEtherStr(62)" & vbTab & "[C08]イーサネット機能有効化選択 ：" & vbCrLf & _
        "IEtherStr(62)_EN" & vbTab & "[C08]Ethernet function enable selection" & vbCrLf & _
        "IEtherStr(63)" & vbTab & "イーサネットオプション基板との通信が未確立です。" & vbCrLf & _
        "  ・イーサネットオプション基板に電源を投入してください。" & vbCrLf & _
        "  ・イーサネット機能に対応した機種かご確認ください。" & vbCrLf & _
        "IEtherStr(63)_EN" & vbTab & "Communication with Ethernet option board is not established." & vbCrLf & _
        "  Turn on the power to the Ethernet optional board." & vbCrLf & _
        "  Check if the model supports Ethernet function." & vbCrLf

    '列挙定数、言語
    Enum Lang
        ''' <summary>
        ''' EN is row 0 and JP is row 1 of msLang and miIndex. TOTAL is used both as the exclusive
        ''' limit in getStr and as the upper bound when the arrays are declared.
        ''' </summary>
        EN = 0
        JP = 1
        TOTAL = 2
    End Enum

    ''' <summary>
    ''' Declared with upper bounds TOTAL and 100, so it has three rows of 101 slots each. Only rows
    ''' 0 and 1 are filled, and unused slots keep Nothing for both key and text.
    ''' </summary>
    Private msLang(Lang.TOTAL, 100) As tLang
    ''' <summary>
    ''' Next free slot for each language, which is also the count of entries stored so far;
    ''' continuation lines do not advance it.
    ''' </summary>
    Private miIndex(Lang.TOTAL) As Integer

    '構造体
    Structure tLang
        ''' <summary>
        ''' The key as written in STR with any _EN suffix removed, e.g. IEtherStr(5) in both tables.
        ''' </summary>
        Dim sKey As String
        Dim sStr As String
    End Structure

    Public Sub New()
        Dim strAry() As String
        Dim sAry() As String
        Dim i As Integer

        Dim sLang As String
        Dim icurLang As Integer

        ' Breaks STR into one piece per line; the loop then classifies each piece by its first
        ' tab-separated field.
        strAry = STR.Split(vbCrLf)

        For i = 0 To strAry.Length - 1

            '項目、言語の種類、文字列へ分解
            sAry = strAry(i).Split(vbTab)
            sAry(0).Trim(" ")
            ' Line feeds are stripped from the first field so that neither a key nor a
            ' continuation line carries a stray vbLf into the tables.
            sAry(0) = sAry(0).Replace(vbLf, "")
            sLang = ""
            ' Keys shorter than three characters cannot end in _EN, and the guard also keeps
            ' Substring from throwing on short or empty pieces.
            If sAry(0).Length >= 3 Then
                sLang = sAry(0).Substring(sAry(0).Length - 3, 3)
            End If
            ' For IEtherStr(1)_EN the last three characters are _EN, so the entry is stored under
            ' the key IEtherStr(1) in the English table, at the slot miIndex(Lang.EN) points to.
            If sLang = "_EN" Then
                ' Replace removes every _EN in the key, not just the trailing one.
                sAry(0) = sAry(0).Replace("_EN", "")
                setLang(Lang.EN, sAry, icurLang)
                ' The index is advanced only after setLang has written the slot, which is why the
                ' continuation branch looks back one slot.
                miIndex(icurLang) += 1
            ElseIf sAry.GetUpperBound(0) >= 1 Then
                setLang(Lang.JP, sAry, icurLang)
                miIndex(icurLang) += 1
            ElseIf sAry(0) <> "" Then
                ' A line without a tab continues the text of the last entry read and is joined
                ' with vbCrLf, so IEtherStr(24) becomes two lines. A continuation before any keyed
                ' entry would index -1 and throw. The empty piece after the final vbCrLf is
                ' skipped.
                msLang(icurLang, miIndex(icurLang) - 1).sStr += vbCrLf & sAry(0)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes the key and the text after the first tab into the next free slot of language iLang,
    ''' and reports that language back through piCurLang, which New uses to route later continuation
    ''' lines. It does not advance miIndex; New does that after each call, and without it a second
    ''' call would overwrite the same slot. A 102nd entry for one language throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public Sub setLang(ByVal iLang As Integer, ByVal sAry() As String, ByRef piCurLang As Integer)

        msLang(iLang, miIndex(iLang)).sKey = sAry(0)
        ' Anything after a second tab in the line is not stored.
        msLang(iLang, miIndex(iLang)).sStr = sAry(1)

        piCurLang = iLang
    End Sub

    ''' <summary>
    ''' Returns the text in slot iNum, which for the entries in STR is key IEtherStr(iNum + 1); for
    ''' example, getStr(Lang.EN, 20) gives the English text of IEtherStr(21), Delete. Out-of-range
    ''' language or slot numbers, and slots 63 to 100, which STR does not fill, give Nothing.
    ''' </summary>
    Public Function getStr(ByVal iLang As Integer, ByVal iNum As Integer) As String
        getStr = Nothing
        If 0 <= iLang And iLang < Lang.TOTAL Then
            If 0 <= iNum And iNum <= msLang.GetUpperBound(1) Then
                getStr = msLang(iLang, iNum).sStr
            End If
        End If
    End Function

    ''' <summary>
    ''' Scans the slots of one language from 0 upward and returns the text of the first key that
    ''' matches, or Nothing when none does. Keys are looked up without the _EN suffix in both
    ''' languages, e.g. getStr(Lang.JP, "IEtherStr(21)"). iLang is not range-checked here, so a
    ''' value outside 0 to 2 throws IndexOutOfRangeException.
    ''' </summary>
    Public Function getStr(ByVal iLang As Integer, ByVal sKey As String) As String

        Dim i As Integer
        getStr = Nothing
        For i = 0 To msLang.GetUpperBound(1)
            If sKey = msLang(iLang, i).sKey Then
                getStr = msLang(iLang, i).sStr
                Exit For
            End If
        Next
    End Function
End Class
