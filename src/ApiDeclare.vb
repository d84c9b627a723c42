Option Explicit On
Imports System.Globalization
Imports System.IO
Imports System.Threading

'-------------------------------------------------------------------------------------------------
' Helpers shared by the forms: wait, folder and file checks, folder selection, and the
' regional settings that CSV output and definition files follow.
'-------------------------------------------------------------------------------------------------
Module ApiDeclare

    Public Sub Sleep(ByVal dwMilliseconds As Integer)
        Thread.Sleep(dwMilliseconds)
    End Sub

    Public Function ExistFolder(ByVal sPath As String) As Boolean
        ExistFolder = Directory.Exists(sPath)
    End Function

    Public Function ExistFile(ByVal sPath As String) As Boolean
        ExistFile = File.Exists(sPath)
    End Function

    ''' <summary>
    ''' Folder selection dialog starting at sStartPath. Returns "" when cancelled.
    ''' </summary>
    Public Function GetFolder(ByVal sStartPath As String, ByVal sTitle As String) As String
        GetFolder = ""
        Using dlg As New FolderBrowserDialog
            dlg.Description = sTitle
            If ExistFolder(sStartPath) Then dlg.SelectedPath = sStartPath
            If dlg.ShowDialog() = DialogResult.OK Then GetFolder = dlg.SelectedPath
        End Using
    End Function

    ''' <summary>
    ''' List separator of the regional settings, written between CSV cells.
    ''' </summary>
    Public Function getDelimiter() As String
        getDelimiter = CultureInfo.CurrentCulture.TextInfo.ListSeparator
    End Function

    ''' <summary>
    ''' True when the regional settings use a comma as the decimal mark.
    ''' </summary>
    Public Function getDecimalComma() As Boolean
        getDecimalComma = (CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator = ",")
    End Function

End Module
