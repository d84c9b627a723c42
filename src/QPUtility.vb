' Reinterprets integers through hexadecimal text. signed keeps the low 16 bits as a signed value,
' and AddUnsignedLong adds two integers with 32-bit wraparound.
Imports System.Convert

Public Class QPUtility
    '16進の全数字のデータを負数に変換
    Public Function signed(ByVal lData As Integer) As Short
        Dim Data As String

        'UPDATE 2007-04-10
        '符号付き(−32768〜32767)として返す
        Data = Convert.ToString(lData, 16)
        ' Keeping the last four hex digits keeps the low 16 bits, so 65535 gives FFFF, which is
        ' read back as -1.
        Data = Right(Data, 4)
        signed = Convert.ToInt16(Data, 16)
    End Function


    Public Function AddUnsignedLong(ByVal lData1 As Integer, ByVal lData2 As Integer) As Integer
        Dim ll As Long
        Dim sData As String

        ll = CLng(lData1) + CLng(lData2)
        sData = Convert.ToString(ll, 16)

        'VB6の動作を再現するには32bitの数字として返す必要あり
        'Int16として返すと、255より大きい値を待った場合（例：256）エラーになってしまう
        'Int16→Int32
        AddUnsignedLong = Convert.ToInt32(sData, 16)
    End Function
End Class
