''' <summary>
''' Converts integers to and from base-2, 8 or 16 text, with NumToBase padding with zeros and
''' upper-casing.
''' </summary>
Friend Class QPString
    '文字列を数値に変換(文字列は2進、8進、16進)
    Function BaseToNum(ByRef sData As String, ByRef iBase As Short) As Integer
        ' Text that cannot be parsed skips the assignment, so the result stays 0.
        On Error Resume Next '文字列が正しくないとき
        BaseToNum = Convert.ToInt32(sData, iBase)
    End Function

    '数値を文字列に変換(文字列は2進、8進、16進)
    Function NumToBase(ByRef lData As Integer, ByRef iBase As Short, ByRef iLen As Short) As String
        NumToBase = Convert.ToString(lData, iBase)
        '0で空白を埋める
        NumToBase = Right("00000000" & NumToBase, iLen)
        NumToBase = NumToBase.ToUpper()
    End Function
End Class
