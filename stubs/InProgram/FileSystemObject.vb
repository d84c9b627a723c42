' Stand-in for the COM class Scripting.FileSystemObject (Windows Script Runtime), compiled into
' the program so that CreateObject("Scripting.FileSystemObject") finds it under Mono. Only what
' the program calls: GetFile(path).Size.
Option Explicit On
Imports System.IO
Imports System.Runtime.InteropServices

<ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject

    Public Class File
        Public ReadOnly Size As Long

        Friend Sub New(ByVal lSize As Long)
            Size = lSize
        End Sub
    End Class

    Public Function GetFile(ByVal FilePath As String) As File
        Dim fi As New FileInfo(FilePath)
        If Not fi.Exists Then Throw New FileNotFoundException("File not found", FilePath)
        Return New File(fi.Length)
    End Function

End Class
