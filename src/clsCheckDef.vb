' Checks that every definition file named in HybridWin.ini can be read in both languages, and
' reports each file that is missing or malformed through CommonLib.MsgFatalError. ReadProfileAll
' first splits the type-option lists in the [system] section on "|". For each category it then
' looks up each option's file name in that category's section. It builds a path from the
' application folder, a category folder and the language name, and hands the path to the matching
' reader object, which is a field reused for every file.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class clsCheckDef

    ''' <summary>
    ''' Receives the labels from each parameter file read. It has 1001 slots (0 to 1000) and is
    ''' overwritten by the next file, because only the return code of the read is checked.
    ''' </summary>
    Private sLabel(1000) As String
    Private iLevel(1000) As Short
    Const LABEL_PARA_NOTHING As String = " -  "

    ''' <summary>
    ''' The readers are created once with the object and reused for every file. cMDI serves the
    ''' measure, graph, alarm-history, alarm-measure and warning files.
    ''' </summary>
    Private df As New clsDefFileHyb
    Private pf As New clsParaFileHyb
    Private cMDI As New clsMeaDataInfo
    Private cTDI As New clsTroubleDataInfo
    '変数定義
    Private prof As New Profile
    Const INI_FILE_NAME As String = "\HybridWin.ini"

    ''' <summary>
    ''' The language names are also folder names, so each definition file must exist in both a
    ''' Japanese and an English subfolder.
    ''' </summary>
    Dim Lang(1) As String

    Public Sub New()
        '変数代入
        Lang(0) = "Japanese"
        Lang(1) = "English"
    End Sub

    ''' <summary>
    ''' Every category runs the same double loop, with languages outside and options inside, so the
    ''' files are checked per language in option order. Only ERR_FILE_NOT_FOUND and
    ''' ERR_DEF_FILE_FORMAT are treated as errors; NO_ERR and any other code from a reader pass
    ''' without a message.
    ''' </summary>
    Function ReadProfileAll() As Short
        Dim ret As Integer
        Dim g As Integer
        Dim j As Integer
        Dim iSuperUserBak As Integer

        Dim sTypeOption() As String
        Dim sTypeOptionMea() As String
        Dim sTypeOptionTrouble() As String
        Dim sTypeOptionGraph() As String
        Dim sVlcAlarmDefFile() As String
        Dim sVlcAlarmMeaDefFile() As String
        Dim sVlcWarningDefFile() As String

        Dim sFileName As String
        Dim sFileNameFull As String

        '-------------読込み　共通エリア　--------------------------

        'プロファイルのオープン
        If prof.SetFilePath(My.Application.Info.DirectoryPath & INI_FILE_NAME) = False Then
            CommonLib.MsgFatalError("System definition file is not found.")
        End If

        'システム設定
        With prof
            ' Each list is a "|"-separated string of option names. For example, "A|B" gives two
            ' options, which later become keys such as sParaDefFileA and sParaDefFileB in their
            ' category section.
            sTypeOption = Split(.ReadValue("system", "sTypeOption"), "|")
            sTypeOptionMea = Split(.ReadValue("system", "sTypeOptionMea"), "|")
            sTypeOptionGraph = Split(.ReadValue("system", "sTypeOptionGraph"), "|")
            sVlcAlarmDefFile = Split(.ReadValue("system", "sVlcAlarmDefFile"), "|")
            sVlcAlarmMeaDefFile = Split(.ReadValue("system", "sVlcAlarmMeaDefFile"), "|")

            sTypeOptionTrouble = Split(.ReadValue("system", "sTypeOptionTrouble"), "|")
            sVlcWarningDefFile = Split(.ReadValue("system", "sVlcWarningDefFile"), "|")
        End With


        '-------------読込み　機種依存エリア　--------------------------

        iSuperUserBak = giSuperUser
        ' All checks run with giSuperUser at 2. The caller's value kept in iSuperUserBak is restored only at
        ' the end, so an exception or early exit in between leaves it at 2.
        giSuperUser = MODE_SUPER_USER

        'パラメータ
        For g = 0 To Lang.Length - 1
            For j = 0 To sTypeOption.Length - 1
                ' The option name is appended to a fixed prefix to form the key, so [ParaDefFile]
                ' needs one entry per option listed in sTypeOption.
                sFileName = prof.ReadValue("ParaDefFile", "sParaDefFile" & sTypeOption(j))
                ' For a file name p.def and the language English, the path is the application
                ' folder followed by \Parameter\English\p.def.
                sFileNameFull = My.Application.Info.DirectoryPath & "\Parameter\" & Lang(g) & "\" & sFileName
                ' Comparing with vbNullString is also True for an empty string, so a missing or
                ' blank entry is reported; the message then shows no file name.
                If sFileName = vbNullString Then
                    CommonLib.MsgFatalError("Def file error." & vbCr & vbCr & sFileName)
                Else
                    ret = df.ReadFileSelItem(sFileNameFull, sLabel, LABEL_PARA_NOTHING, iLevel)
                    Select Case ret
                        Case Is = tERR.ERR_FILE_NOT_FOUND, tERR.ERR_DEF_FILE_FORMAT
                            CommonLib.MsgFatalError("Def file error." & vbCr & vbCr & sFileName)
                        Case Is = tERR.NO_ERR
                    End Select
                End If

            Next j
        Next g
        '-------------計測
        ret = 0
        For g = 0 To Lang.Length - 1
            For j = 0 To sTypeOptionMea.Length - 1
                ' Measure files may be listed in either [MeaDefFile] or [VlcMeaDefFile]; the
                ' second section is read only when the first gives an empty name.
                sFileName = prof.ReadValue("MeaDefFile", "sMeaDefFile" & sTypeOptionMea(j))
                If sFileName = vbNullString Then
                    sFileName = prof.ReadValue("VlcMeaDefFile", "sMeaDefFile" & sTypeOptionMea(j))
                End If
                sFileNameFull = My.Application.Info.DirectoryPath & "\Measure\" & Lang(g) & "\" & sFileName
                If sFileName = vbNullString Then
                    CommonLib.MsgFatalError("Def file error." & vbCr & vbCr & sFileName)
                Else
                    ret = cMDI.ReadFile(sFileNameFull, giSuperUser)
                End If


                Select Case ret
                    Case Is = tERR.ERR_FILE_NOT_FOUND, tERR.ERR_DEF_FILE_FORMAT
                        CommonLib.MsgFatalError("Def file error." & vbCr & vbCr & sFileName)
                    Case Is = tERR.NO_ERR
                End Select
            Next j
        Next g

        '-------------グラフ計測
        For g = 0 To Lang.Length - 1
            For j = 0 To sTypeOptionGraph.Length - 1
                ' Graph definitions share the Measure folder with the measure files but are read
                ' through ReadFileScaleDirect.
                sFileName = prof.ReadValue("GraphDefFile", "sGraphDefFile" & sTypeOptionGraph(j))
                sFileNameFull = My.Application.Info.DirectoryPath & "\Measure\" & Lang(g) & "\" & sFileName
                If sFileName = vbNullString Then
                    CommonLib.MsgFatalError("Def file error." & vbCr & vbCr & sFileName)
                Else
                    ret = cMDI.ReadFileScaleDirect(sFileNameFull, CommonLib.giSuperUser)
                    Select Case ret
                        Case Is = tERR.ERR_FILE_NOT_FOUND, tERR.ERR_DEF_FILE_FORMAT
                            CommonLib.MsgFatalError("Def file error." & vbCr & vbCr & sFileName)
                        Case Is = tERR.NO_ERR
                    End Select
                End If
            Next j
        Next g

        '-------------トラブル
        For g = 0 To Lang.Length - 1
            For j = 0 To sTypeOptionTrouble.Length - 1

                sFileName = prof.ReadValue("TroDefFile", "sTroDefFile" & sTypeOptionTrouble(j))
                sFileNameFull = My.Application.Info.DirectoryPath & "\Trouble\" & Lang(g) & "\" & sFileName
                If sFileName = vbNullString Then
                    CommonLib.MsgFatalError("Def file error." & vbCr & vbCr & sFileName)
                Else
                    ret = cTDI.ReadFile(sFileNameFull, CommonLib.giSuperUser, "")
                    Select Case ret
                        Case Is = tERR.ERR_FILE_NOT_FOUND, tERR.ERR_DEF_FILE_FORMAT
                            CommonLib.MsgFatalError("Def file error." & vbCr & vbCr & sFileName)
                        Case Is = tERR.NO_ERR
                    End Select
                End If
            Next j
        Next g

        '-------------アラーム履歴
        For g = 0 To Lang.Length - 1
            For j = 0 To sVlcAlarmDefFile.Length - 1
                ' Each name in this list is a key suffix in [VlcAlarmDefFile], and the files are
                ' looked for under VLC\AlarmHistory.
                sFileName = prof.ReadValue("VlcAlarmDefFile", "sVlcAlarmDefFile" & sVlcAlarmDefFile(j))
                sFileNameFull = My.Application.Info.DirectoryPath & "\VLC\AlarmHistory\" & Lang(g) & "\" & sFileName
                If sFileName = vbNullString Then
                    CommonLib.MsgFatalError("Def file error." & vbCr & vbCr & sFileName)
                Else
                    ret = cMDI.ReadFileScaleDirect(sFileNameFull, CommonLib.giSuperUser)
                    Select Case ret
                        Case Is = tERR.ERR_FILE_NOT_FOUND, tERR.ERR_DEF_FILE_FORMAT
                            CommonLib.MsgFatalError("Def file error." & vbCr & vbCr & sFileName)
                        Case Is = tERR.NO_ERR
                    End Select
                End If
            Next j
        Next g

        For g = 0 To Lang.Length - 1
            For j = 0 To sVlcAlarmMeaDefFile.Length - 1
                ' Alarm-measure files live under VLC\AlarmMeasure and use the same reader call as
                ' the alarm-history files.
                sFileName = prof.ReadValue("VlcAlarmMeaDefFile", "sVlcAlarmMeaDefFile" & sVlcAlarmMeaDefFile(j))
                sFileNameFull = My.Application.Info.DirectoryPath & "\VLC\AlarmMeasure\" & Lang(g) & "\" & sFileName
                If sFileName = vbNullString Then
                    CommonLib.MsgFatalError("Def file error." & vbCr & vbCr & sFileName)
                Else
                    ret = cMDI.ReadFileScaleDirect(sFileNameFull, CommonLib.giSuperUser)
                    Select Case ret
                        Case Is = tERR.ERR_FILE_NOT_FOUND, tERR.ERR_DEF_FILE_FORMAT
                            CommonLib.MsgFatalError("Def file error." & vbCr & vbCr & sFileName)
                        Case Is = tERR.NO_ERR
                    End Select
                End If
            Next j
        Next g

        For g = 0 To Lang.Length - 1
            For j = 0 To sVlcWarningDefFile.Length - 1
                sFileName = prof.ReadValue("VlcWarningDefFile", "sVlcWarningDefFile" & sVlcWarningDefFile(j))
                ' Warning files are looked up in the same VLC\AlarmHistory folder as the
                ' alarm-history files, so both lists must name files present there.
                sFileNameFull = My.Application.Info.DirectoryPath & "\VLC\AlarmHistory\" & Lang(g) & "\" & sFileName
                If sFileName = vbNullString Then
                    CommonLib.MsgFatalError("Def file error." & vbCr & vbCr & sFileName)
                Else
                    ret = cMDI.ReadFileScaleDirect(sFileNameFull, CommonLib.giSuperUser)
                    Select Case ret
                        Case Is = tERR.ERR_FILE_NOT_FOUND, tERR.ERR_DEF_FILE_FORMAT
                            CommonLib.MsgFatalError("Def file error." & vbCr & vbCr & sFileName)
                        Case Is = tERR.NO_ERR
                    End Select
                End If
            Next j
        Next g
        ' Restores the caller's mode only after every category has been checked.
        giSuperUser = iSuperUserBak
    End Function
End Class
