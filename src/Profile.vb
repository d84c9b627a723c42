' Reads and writes string values in a Windows INI file through the ANSI kernel32 profile
' functions, with the file kept under the roaming application-data folder. SetFilePath sets the
' shared msPath and reports whether that file can be opened. ReadValue, WriteValue and Flush all
' pass msPath to the API, so msPath must be set before any of them is called.
Imports Microsoft.VisualBasic.Compatibility

Friend Class Profile

    ' API関数の宣言
    '
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    'Flush用API (WritePrivateProfileStringをnullポインタで使う)
    Private Declare Function WritePrivateProfileStringFlush Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As Integer, ByVal lpKeyName As Integer, ByVal lpString As Integer, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Empty until SetFilePath runs. It is assigned before the existence check, so it keeps the
    ''' computed path even when SetFilePath returns False.
    ''' </summary>
    Public msPath As String         ' INIファイルへのパス

    ' ファイルパスの設定
    '
    Public Function SetFilePath(ByRef sDefPath As String) As Boolean

        Dim iFile As Short
        Dim defDir As String

        ' Any failure, including a missing file at FileOpen, jumps to ErrHandler and yields False.
        On Error GoTo ErrHandler

        defDir = sDefPath
        Dim defPaths() As String
        ' Only the last backslash-separated element is kept: C:\App\Setting.ini contributes
        ' Setting.ini, and a name with no backslash is used whole.
        defPaths = defDir.Split("\")
        msPath = Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\" & Application.CompanyName & "\" & Application.ProductName & "\" & defPaths(defPaths.GetUpperBound(0))

        iFile = FreeFile()

        ' Opening for Input fails when the file does not exist, which is what makes this an
        ' existence test; nothing is read.
        FileOpen(iFile, msPath, OpenMode.Input)

        FileClose(iFile)
        Return True

ErrHandler:
        Return False

    End Function

    ' INIファイルで指定されたセクション内にある指定されたキーから
    ' 文字列を返します.
    '
    ' sSelction : セクション名を格納している文字列表現への参照
    ' sKey : キー名を格納している文字列表現文字列への参照
    Public Function ReadValue(ByRef sSection As String, ByRef sKey As String) As String

        ' The buffer length matches the 5000 passed as nSize, so longer values are truncated by
        ' the API.
        Dim lpReturnedString As VB6.FixedLengthString
        Dim nResult As Integer

        ' ReturnedStringに確保するサイズを決める
        lpReturnedString = New VB6.FixedLengthString(5000)

        ' キーからデータを取得
        nResult = GetPrivateProfileString(sSection, _
                                            sKey, _
                                            "", _
                                            lpReturnedString.Value, _
                                            5000, _
                                            msPath & Chr(0))

        ' キーからデータが取得できていれば, キーの値を返す.
        If (nResult <> 0) Then
            ' The API returns the count of characters copied, so nonzero means text is present.
            ' The text ends at the first null character, so a buffer holding abc followed by nulls
            ' gives abc.
            ReadValue = Left(lpReturnedString.Value, InStr(lpReturnedString.Value, Chr(0)) - 1)
        Else
            ' A missing key and a key with an empty value both end here, since the empty default
            ' gives a count of zero.
            ReadValue = ""
        End If
    End Function

    ' INIファイルの指定されたセクション内に指定されたキーに
    ' 文字列を書き込みます.
    '
    ' sSection : セクション名を格納している文字列への参照
    ' sKey : キー名を格納している文字列への参照
    ' sValue : 値を格納している文字列への参照
    Public Function WriteValue(ByRef sSection As String, _
                               ByRef sKey As String, _
                               ByRef sValue As String) As Boolean

        Dim nResult As Integer

        ' sKeyに書き込む
        nResult = WritePrivateProfileString(sSection, _
                                            sKey, _
                                            sValue, _
                                            msPath & Chr(0))

        ' WritePrivateProfileString returns nonzero on success and zero on failure.
        If (nResult <> 0) Then
            WriteValue = True
        Else
            WriteValue = False
        End If
    End Function

    ' フラッシュ バッファキャッシュをフラッシュします.
    Public Function Flush() As Boolean

        ' Passing zero for section, key and string makes the Win32 call flush its cached copy of
        ' the file named by msPath instead of writing a value.
        Dim nResult As Integer

        ' バッファをフラッシュ
        nResult = WritePrivateProfileStringFlush(0, _
                                                0, _
                                                0, _
                                                msPath & Chr(0))

        If (nResult <> 0) Then
            Flush = True
        Else
            Flush = False
        End If
    End Function

End Class
