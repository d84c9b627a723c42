' Collects helpers that validate numeric text from input controls, test and assemble bits, clamp
' values and produce a looping test sine wave. Input checks convert text, compare it with
' inclusive limits and, where they warn, do so through MsgWarning. The sine wave needs InitSigWave
' before GetSinWave, which advances a caller-owned cursor through the 200-sample table.
Imports Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' Shared input checks, bit and word helpers and a test sine wave. InitDorveLix must run before
''' the TextBox checks, which build their warning from dorveLixStr(1).
''' </summary>
Module dorveLix
    Public tParaSign As typPara
    Public tParaValveID As typPara
    '----------------------------------------------
    Private iSinAry(200) As Short 'Sin波形
    Private dorveLixStr(2) As String
    Private lMaskTbl(15) As Integer 'bit data mask Table
    '----------------------------------------------
    Sub InitDorveLix()
        StrInit()
        InitMaskTbl()
    End Sub
    Private Sub StrInit()
        dorveLixStr(1) = GetStrTbl("dorveLixStr(1)")
        dorveLixStr(2) = GetStrTbl("dorveLixStr(2)")
    End Sub
    Private Sub InitMaskTbl()
        For i As Short = 0 To 15
            ' Gives the single-bit masks 1, 2, 4 up to 32768 for bits 0 to 15.
            lMaskTbl(i) = 2 ^ i
        Next i
    End Sub
    Private Function ArrayStr2Hex(ByRef sArray() As Object) As Byte()
        Dim tBinAry() As Byte
        Dim idx As Object
        Dim top As Object = LBound(sArray)
        Dim last As Short = UBound(sArray)
        ReDim tBinAry(last)
        For idx = top To last
            ' Each element is hex text without prefix, e.g. "1F" becomes "&H1F" and converts to
            ' 31; a value above FF raises an overflow.
            tBinAry(idx) = "&H" & sArray(idx)
        Next
        Return CopyArray(tBinAry)
    End Function
    '----------------------------------------------
    Public Function CmpBit(ByVal lData As Integer, ByVal iCmpBit As Short) As Boolean
        Dim lTemp As Integer
        ' Bit numbers start at 1: for lData 6, bit 2 tests mask 2 and gives True, while bit 1
        ' tests mask 1 and gives False.
        lTemp = lData And (2 ^ (iCmpBit - 1))
        CmpBit = False
        If lTemp <> 0 Then CmpBit = True
    End Function
    Public Function CmpBitReturnStr(ByVal lData As Integer, ByVal iCmpBit As Short, ByRef sTrue As String, ByRef sFalse As String) As String
        If CmpBit(lData, iCmpBit) = True Then
            CmpBitReturnStr = sTrue
        Else
            CmpBitReturnStr = sFalse
        End If
    End Function

    '----------------------------------------------
    Public Function JudgeTextBoxData(ByRef obj As Object, ByRef iMax As Short, ByRef sMin As Single, ByRef sMax As Single, ByRef sMsg As String) As Boolean
        ' An iMax of -1 means obj is a single control; otherwise obj is indexed as a control array
        ' from 0 to iMax, and the first bad value stops the check with one warning.
        If iMax = -1 Then
            If CheckValue(obj.Text, sMin, sMax) = False Then GoTo error_handler
        Else
            For i As Short = 0 To iMax
                If CheckValue(obj(i).Text, sMin, sMax) = False Then GoTo error_handler
            Next i
        End If
        Return True
error_handler:
        Dim sMessage As String = MakeStr(dorveLixStr(1), sMsg, 0) & "\n(" & " from " & CStr(sMin) & " to " & CStr(sMax) & ")"
        MsgWarning(sMessage)
        Return False
    End Function
    Public Function CheckValue(ByRef sStr As String, ByRef sglMin As Single, ByRef sglMax As Single) As Object
        Dim sglTemp As Single
        CheckValue = False
        If Not IsNumeric(sStr) Then Exit Function
        sglTemp = sStr
        ' Both limits are inclusive: with 0 to 10, "10" passes, while "10.5" and non-numeric text
        ' return False.
        If sglTemp < sglMin Or sglMax < sglTemp Then Exit Function
        Return True
    End Function
    Public Function CheckInputValue(ByRef sStr As String, ByRef lMin As Integer, ByRef lMax As Integer) As Integer
        On Error GoTo error_handler

        Dim lTemp As Integer
        ' Unless the text starts with "-", its first character alone must convert, so "+5", " 5"
        ' and an empty string reach error_handler.
        Select Case Left(sStr, 1)
            Case "-"
            Case Else
                lTemp = CInt(Left(sStr, 1))
        End Select
        ' CInt rounds to even, so "2.5" becomes 2 and "3.5" becomes 4 before the range check.
        lTemp = CInt(sStr)
        If lTemp > lMax Or lTemp < lMin Then GoTo reange_error
        Return lTemp
error_handler:
        Dim sTemp As String = "入力データが異常です。"
        MsgWarning(sTemp)
        Return -1
reange_error:
        sTemp = "入力データが範囲外です。" & "\n設定範囲は、" & CStr(lMin) & " から " & CStr(lMax) & " までです。"
        MsgWarning(sTemp)
        Return -1
    End Function
    Public Function CheckTextBox(ByRef mTextBox As System.Windows.Forms.TextBox, ByRef sMin As Single, ByRef sMax As Single, ByRef sMsg As String) As Short
        ' Returns 0 when the text is in range; otherwise -1, after warning and moving focus back
        ' to the box.
        CheckTextBox = 0
        Dim sTemp As String = mTextBox.Text
        If CheckValue(sTemp, sMin, sMax) = False Then
            CheckTextBox = -1
            sTemp = MakeStr(dorveLixStr(1), "\n" & sMsg, 0) & "\n(" & " from " & CStr(sMin) & " to " & CStr(sMax) & ")"
            MsgWarning(sTemp)
            mTextBox.Focus()
        End If
    End Function
    Public Function CheckTrigValueAD(ByRef mTextBox As System.Windows.Forms.TextBox, ByRef iID As Short, ByRef iTrigValue As Short, ByRef iMin As Short, ByRef iMax As Short, ByRef sKind As String) As Boolean
    End Function
    '----------------------------------------------
    Public Function CheckInputValueOnly(ByRef sStr As String) As Integer
        On Error GoTo error_handler

        Dim lTemp As Integer
        Select Case Left(sStr, 1)
            Case "-"
            Case Else
                ' Same leading-character check as CheckInputValue, but with no range check.
                lTemp = CInt(Left(sStr, 1))
        End Select
        lTemp = CInt(sStr)
        Return lTemp
error_handler:
        MsgWarning("入力データが異常です。")
        Return -1
    End Function
    Public Function CheckInputValueOnlySng(ByRef sStr As String) As Single
        On Error GoTo error_handler

        Dim lTemp As Single
        Select Case Left(sStr, 1)
            Case "-"
            Case Else
                ' The first character is still converted as an integer, so ".5" is rejected while
                ' "0.5" and "-.5" reach CSng.
                lTemp = CInt(Left(sStr, 1))
        End Select
        lTemp = CSng(sStr)
        Return lTemp
error_handler:
        MsgWarning("入力データが異常です。")
        Return -1
    End Function

    Public Function JudgeMouseOnButton(ByRef btn As System.Windows.Forms.Button, ByRef X As Single, ByRef Y As Single) As Short
        ' X and Y are in twips, so the button's pixel size is converted first; points on any edge
        ' count as outside. The Boolean is stored in a Short, giving 0 outside and -1 inside.
        If (X <= 0 Or PixelsToTwipsX(btn.Width) <= X Or Y <= 0 Or PixelsToTwipsY(btn.Height) <= Y) Then
            JudgeMouseOnButton = False
        Else
            JudgeMouseOnButton = True
        End If
    End Function
    Public Function Str2Array(ByRef sStr As String, ByRef sEnd1 As String, ByRef sEnd2 As String) As String()
        Dim sTemp1() As String
        sTemp1 = Split(sStr, sEnd1)
        ' Splits the piece between the first and second sEnd1: "a=1,2,3=b" with "=" and "," gives
        ' "1", "2", "3"; if sEnd1 is absent, index 1 raises.
        Str2Array = Split(sTemp1(1), sEnd2)
    End Function

    Public Function Sined2UnsignedLong(ByRef lData As Integer) As Double
        Sined2UnsignedLong = CDbl(lData)
        ' Adding 2^32 makes negatives read as unsigned: -1 becomes 4294967295.
        If Sined2UnsignedLong < 0 Then Sined2UnsignedLong = Sined2UnsignedLong + 65536.0# * 65536.0#
    End Function
    Public Function LimitLong(ByRef lData As Integer, ByRef lMin As Integer, ByRef lMax As Integer) As Integer
        If lData < lMin Then LimitLong = lMin : Exit Function
        If lMax < lData Then LimitLong = lMax : Exit Function
        LimitLong = lData
    End Function
    Public Function LimitSingle(ByRef sData As Single, ByRef sMin As Single, ByRef sMax As Single) As Single
        If sData < sMin Then LimitSingle = sMin : Exit Function
        If sMax < sData Then LimitSingle = sMax : Exit Function
        LimitSingle = sData
    End Function
    '----------------------------------------------
    Public Sub InitSigWave(ByRef iScale As Short, ByRef iOffset As Short)
        For i As Short = 0 To 199
            ' Each step advances 0.0314 radians, so 200 samples cover 6.28 radians; e.g. scale
            ' 100, offset 0 and i 50 give about 100, and results outside the Short range raise.
            iSinAry(i) = Math.Sin(i * 3.14 / 100.0#) * iScale + iOffset
        Next i
    End Sub
    Public Function GetSinWave(ByRef iIdx As Short, ByRef iNum As Short) As Short()
        Dim iSinAryRet() As Short
        Dim idx As Short
        ' An iNum of -1 returns a copy of the whole table and leaves iIdx unchanged.
        If iNum = -1 Then
            GetSinWave = CopyArray(iSinAry)
            Exit Function
        End If
        ReDim iSinAryRet(iNum - 1)
        For idx = iIdx To (iIdx + iNum - 1)
            ' Each pass past 200 samples adds 50, e.g. idx 250 gives iSinAry(50) + 50 + 1300.
            iSinAryRet(idx - iIdx) = iSinAry(idx Mod 200) + (idx \ 200) * 50 + 1300
        Next idx
        GetSinWave = CopyArray(iSinAryRet)
        ' The cursor moves past the returned samples and wraps once by 200: iIdx 180 with iNum 50
        ' returns samples 180 to 229 and leaves iIdx at 30.
        iIdx = iIdx + iNum
        iIdx = AdjustOverFlow(iIdx, 200)
    End Function
    Public Function AdjustOverFlow(ByRef lIdx As Integer, ByRef lTotal As Integer) As Integer
        ' Subtracts lTotal only once, so 450 with lTotal 200 gives 250; the ByRef lIdx is changed
        ' too.
        If lIdx >= lTotal Then lIdx = lIdx - lTotal
        AdjustOverFlow = lIdx
    End Function
    Public Function Word2Long(ByVal iLData As Short, ByVal iHData As Short, ByRef lData As Integer)
        Dim lTemp As Object = 1
        Dim lMask As Integer = 1
        lData = 0
        ' The low word fills bits 0 to 15 and the high word bits 16 to 31 of lData, e.g. iLData
        ' &H0001 with iHData &H8000 gives &H80000001.
        For i As Short = 0 To 15
            If (lTemp And iLData) <> 0 Then lData = lData Or lMask
            lTemp *= 2
            lMask *= 2
        Next i

        lTemp = 1
        For i As Short = 0 To 15
            If (lTemp And iHData) <> 0 Then lData = lData Or lMask
            lTemp *= 2
            ' Doubling 2^30 would overflow Integer, so bit 31 is set directly as -2147483647 - 1,
            ' since 2147483648 is no Integer literal; the mask then stays there.
            If ((lMask = (65536 * 16384)) Or (lMask = (-2147483647 - 1))) Then
                lMask = -2147483647 - 1
            Else
                lMask *= 2
            End If
        Next i
    End Function
    Private Function DelLastStr(ByRef sStr As String, ByRef sDel As String) As String
        Dim iCur As Object
        Dim iLen As Short
        Dim iNext As Short
        iLen = Len(sStr)
        iCur = 1
        iCur = InStr(CInt(iCur), sStr, sDel)
        If iCur <> 1 Then
            Do
                iNext = InStr(CInt(iCur + 1), sStr, sDel)
                If iCur <> iNext - 1 Then
                    iCur = iNext
                Else
                    If iLen = iNext Then
                        Return Mid(sStr, CInt(iCur))
                    End If
                End If
            Loop Until iNext = 0
        End If
        Return sStr
    End Function

    Public Structure typPara
        Dim sAddr() As String
        Dim lValue() As Integer
    End Structure
End Module
