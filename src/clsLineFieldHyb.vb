''' <summary>
''' Splits one line of text into fields separated by any of a set of space characters, with support
''' for quoted fields and trailing comments. Initialize must run first to size the position arrays
''' and store the delimiters. Analize then records each field's start and length within msStr, plus
''' the comment position. GetField and GetComment cut their substrings from that stored line. Field
''' numbers run from 1, and a line may hold at most iMaxField fields.
''' </summary>
Friend Class clsLineFieldHyb

    '準備　　　確保は呼叫側
    Dim miStartPos() As Short
    ''' <summary>
    ''' Index 0 of both arrays stays unused, because Analize increments miFieldCount before storing.
    ''' </summary>
    Dim miLen() As Short

    '初期値代入は必要かどうか判断できない
    Public miCommentStrCount As Short
    Private msCommentStr() As String
    Public msSpaceChr As String
    Public msQuoteChr As String
    Public miFieldCount As Short

    Private msStr As String
    ''' <summary>
    ''' 1-based position of the earliest comment marker, or the line length plus one when there is
    ''' none.
    ''' </summary>
    Private iComPos As Short

    Function Initialize(ByRef iLineLength As Short, ByRef iMaxField As Short, ByRef sSpaceChr As String, ByRef sQuoteChr As String, ByRef sCommentStart As String) As Short

        ReDim miStartPos(iMaxField)
        ReDim miLen(iMaxField)
        ' The limit of 10 keeps at most ten markers, with the tenth holding any remaining commas.
        ' An empty sCommentStart gives one empty marker, which Analize ignores.
        msCommentStr = Split(sCommentStart, ",", 10)

        miCommentStrCount = UBound(msCommentStr) + 1
        msSpaceChr = sSpaceChr
        msQuoteChr = sQuoteChr

    End Function

    Function GetField(ByRef n As Short) As String
        GetField = Mid(msStr, miStartPos(n), miLen(n))

    End Function

    Function GetComment() As String
        ' Includes the marker itself, and is empty when the line has no comment.
        GetComment = Mid(msStr, iComPos)
    End Function

    Function Analize(ByRef sStr As String) As Short
        '解析
        'sStrは，左揃えのデータであること

        Dim ip As Short

        Dim iLen As Short
        Dim i As Short
        Dim sq As String
        Dim se As String

        iLen = Len(sStr)
        iComPos = iLen + 1

        miFieldCount = 0
        msStr = sStr

        'コメントの開始位置を捜す
        For i = 0 To miCommentStrCount - 1
            ip = InStr(sStr, msCommentStr(i))
            ' The earliest marker wins, even inside quotes: with markers ; and //, the line a ; b
            ' // c gives 3.
            If ip > 0 And ip < iComPos And Len(msCommentStr(i)) > 0 Then
                iComPos = ip
            End If
        Next

        '先頭の空白をスキップ
        ip = 1
        Do
            ' Past the end, Mid returns an empty string, which InStr reports as found, so only the
            ' iComPos check stops the scan at line end.
            Do While InStr(msSpaceChr, Mid(sStr, ip, 1)) > 0
                If ip >= iComPos Then Exit Do
                ip = ip + 1
            Loop

            'ループを抜けた理由がコメントの位置に達した場合
            If ip >= iComPos Then Exit Do

            miFieldCount = miFieldCount + 1

            '囲い文字の有無による場合わけ
            If InStr(msQuoteChr, Mid(sStr, ip, 1)) > 0 Then
                'フィールドの始まりは，囲い文字である．

                sq = Mid(sStr, ip, 1)
                ip = ip + 1
                miStartPos(miFieldCount) = ip

                'COMMENT: ダブルコーテーションのエスケープ
                se = sq & vbTab & sq & vbCrLf & sq & vbLf

                '囲い文字を探す．
                Do Until InStr(se, Mid(sStr, ip, 2)) > 0 OrElse (Mid(sStr, ip, 1) = sq AndAlso InStr(msSpaceChr, Mid(sStr, ip + 1, 1)) > 0)
                    ' A quoted field ends at a quote followed by a space character, tab or line
                    ' break, or at line end. Two adjacent quotes match neither test and stay
                    ' inside the field.
                    If ip >= iComPos Then Exit Do

                    ip = ip + 1
                Loop

                ' The length excludes both quotes: in "ab cd" x the field is ab cd, with start 2
                ' and length 5. The next step moves past the closing quote.
                miLen(miFieldCount) = ip - miStartPos(miFieldCount)

                'COMMENT: ダブルコーテーションのエスケープ
                ip = ip + 1
            Else
                '囲い文字がなければ空白を探す．

                miStartPos(miFieldCount) = ip
                Do Until InStr(msSpaceChr, Mid(sStr, ip, 1)) > 0
                    If ip >= iComPos Then Exit Do
                    ip = ip + 1
                Loop


                ' With marker ;, the line ab;c gives one field with start 1 and length 2, since
                ' the scan stops at iComPos 3.
                miLen(miFieldCount) = ip - miStartPos(miFieldCount)

            End If


            If ip >= iComPos Then Exit Do

        Loop

        ' Zero for a blank or comment-only line.
        Analize = miFieldCount

    End Function

End Class
