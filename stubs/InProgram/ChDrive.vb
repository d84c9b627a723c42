' Stand-in for Microsoft.VisualBasic.FileSystem.ChDrive, compiled into the program. Mono's
' ChDrive throws for a path without a drive letter ("/"), which the forms pass on Linux.
' This module sits in the root namespace, so the program's unqualified calls reach it first.
Option Explicit On

Module ChDriveStandIn

    Public Sub ChDrive(ByVal Drive As String)
        If Drive Is Nothing OrElse Drive.Length = 0 OrElse Not Char.IsLetter(Drive(0)) Then Exit Sub
        Microsoft.VisualBasic.FileSystem.ChDrive(Drive)
    End Sub

End Module
