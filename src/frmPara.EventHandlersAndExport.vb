' Handles the parameter window's user actions. Choosing a controller type loads its definition
' file, and reading uploads parameters from the unit over the serial port (or through cVlc when
' gbVlcMode is set). Files can be opened, compared and saved, parameters downloaded to the unit,
' single grid items edited through inDlg, and the grid exported to Excel or CSV. The handlers
' share gbOffLine, gbVlcMode, msFileOpenCurDir/msFileOpenCurFile, frmSMD.Visible and the
' formWidth/formHeight layout size. Serial commands run between frmCommu.comOpen and
' frmCommu.comClose, and SetTransferOnly, SetTransferOnlyVlc and SetFileEditOnly switch the
' visible panels and gbOffLine between online and offline use.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Collections.Generic
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class frmPara
    Inherits System.Windows.Forms.Form


    '/* 通信のインスタンス */
    '/* PROFILEのインスタンス */
    '/* DefFileのインスタンス */
    'DataListのインスタンス
    'ParaFileのインスタンス
    'DataInputのインスタンス
    '/* excelライトのインスタンス */
    '/* FlexGridライトのインスタンス */

    '/* 選択されたリア側コントローラタイプ */
    '/* ファイル選択ダイアログの直前のPATH */
    '/* ファイル選択ダイアログの直前のFILE名称 */
    '/* 各エラーメッセージ作成用文字列 */

    '制御系のシート用の定数　2014/12/3追加


    '//#定数定義

#Region "Windows フォーム デザイナで生成されたコード "

#End Region


    ''' <summary>
    ''' Scans the definition items from df, indices 0 to df.mnItem - 1, and returns True as soon as
    ''' one has special type SPE_FACTORY_ADJUST; with zero items or no match it returns False.
    ''' cmdWrite_Click uses the result to ask whether those items go into the download.
    ''' </summary>
    Private Function ExistFactoryAjustPara() As Boolean

        Dim ret As Boolean = False

        '//# ｸﾞﾘｯﾄﾞｺﾝﾄﾛｰﾙのｾｯﾃｨﾝｸﾞ
        Dim nRecordLoop As Short     '/* ﾚｺｰﾄﾞｺｳﾝﾀ */
        Dim sGrp As String
        Dim iNum As Short
        Dim sName As String
        Dim lMinVal As Integer  'データ項目の下限
        Dim lMaxVal As Integer  'データ項目の上限
        Dim dMulti As Double
        Dim iSpecial As Short 'タイプを記録
        Dim sUnit As String 'Japn単位

        '次項目開始位置まで繰り返し
        For nRecordLoop = 0 To df.mnItem - 1

            '定義ファイルのデータ取得
            df.GetItem(nRecordLoop, sGrp, iNum, sName, lMinVal, lMaxVal, dMulti, iSpecial, sUnit)

            ' Factory Ajustパラメータ検出ルーチン
            If iSpecial = SPE_FACTORY_ADJUST Then
                ' One match is enough, so the scan stops at the first one.
                ret = True
                Exit For
            End If
        Next

        Return ret

    End Function

    ''' <summary>
    ''' Builds the definition file name from profile key "sParaDefFile" plus the selected type name,
    ''' switches to the "-P" variant for some ROM types when a flag says so, and then loads it.
    ''' </summary>
    Private Sub cmbContType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbContType.SelectedIndexChanged

        '/* リア側コントローラタイプ格納 */
        msSelType = VB6.GetItemString(cmbContType, cmbContType.SelectedIndex)


        '/* デフォルトの機種情報を読む込む */
        Dim sDefFileName As String = prof.ReadValue("ParaDefFile", "sParaDefFile" & msSelType)
        Dim arrDefFileName As String()
        Dim nFileNo As Integer


        ' Only the first four characters of gsCrRomType are compared, so any ROM string beginning
        ' "EY01" or "EY10" takes this branch.
        If Strings.Left(gsCrRomType, 4) = "EY01" Or Strings.Left(gsCrRomType, 4) = "EY10" Then  'EY01、及び、EY10の時はSTD IF(1)に分岐
            ' The MC_SUT_CM_S flag comes from one of three places: GetDataIndex when offline, a
            ' query to the unit over a port opened and closed around the call when online, or the
            ' stored iParaMcSut_CM_S in VLC mode.
            If gbOffLine Then 'オフライン時
                '/ファイルからギア比を取得する場合は、ProfileファイルのParaDefFileのcontroller番号・XX-P.txt　にする
                Call GetDataIndex(MC_SUT_CM_S, nFileNo)
            ElseIf gbVlcMode = False Then
                frmCommu.comOpen(gComPort)

                Call CommGetParaData(MC_SUT_CM_S, nFileNo)

                frmCommu.comClose()
            Else
                nFileNo = iParaMcSut_CM_S  'HybridWinにより、デフォルトファイルデータの切り替えを行う
            End If

            '　値が１だったら"XX-P.txt"にする
            If nFileNo = 1 Then
                ' With one dot in the name, a profile value "abc.txt" splits into "abc" and "txt"
                ' and becomes "abc-P.txt".
                arrDefFileName = Split(sDefFileName, ".", -1, CompareMethod.Binary)
                sDefFileName = arrDefFileName(0) & "-P." & arrDefFileName(1)
            End If
        End If

        ' When the flag isn't 1, or the ROM type didn't match, the profile name is loaded
        ' unchanged.
        ReadDefFile(sDefFileName)

    End Sub
    ''' <summary>
    ''' Disables the form for the whole comparison so no second click can start while the unit is
    ''' busy; every exit path re-enables it.
    ''' </summary>
    Private Sub CmdCmpDefault_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdCmpDefault.Click


        Me.Enabled = False

        '/* 状態チェック */
        If UnitCheck() <> frmCommu.comResult.rcvack Then '//#OK
            Me.Enabled = True
            Call Activate()
            Exit Sub
        End If

        '/* DefaultData比較 */
        If SameRomTypeController(VB6.GetItemString(cmbContType, cmbContType.SelectedIndex)) Then
            CmpDefault()
        Else
            Call MsgConfirm(frmParaStr(58))

        End If


        Me.Enabled = True
        Call Activate()

    End Sub
    ''' <summary>
    ''' Picks a text file, reads its header fields into sFileData and dicFile through
    ''' pf.SerchInfoDic, rejects a file for another controller, and then passes it to ReadDataFile
    ''' with mode 1, where cmdFileRead_Click passes 0.
    ''' </summary>
    Private Sub CmdCmpFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdCmpFile.Click
        ' Fifteen slots, 0 to 14, indexed by the FILE_UNIT_INFO_* constants.
        Dim sFileData(14) As String

        On Error GoTo L0
        Dim ret As Boolean


        With dlgOpenFileOpen
            .InitialDirectory = msFileOpenCurDir
            .FileName = ""
            .DefaultExt = "txt"
            .CheckFileExists = True
            .CheckPathExists = True
            .CheckPathExists = True
            .Filter = frmParaStr(13)

            .ShowReadOnly = False
            ' Cancelling leaves without touching the grid or the remembered folder.
            If (.ShowDialog() = Windows.Forms.DialogResult.Cancel) Then
                Exit Sub
            End If

        End With

        If dlgOpenFileOpen.FileName <> "" Then
            '/* ファイルからデータ読み取り */
            ret = pf.SerchInfoDic(dlgOpenFileOpen.FileName, sFileData, dicFile)
            ' A header that can't be parsed stops here with message 8.
            If Not ret Then Call MsgWarning(frmParaStr(8)) : Exit Sub

            'リア側コントローラの違いをチェックする
            If SameRomTypeController(sFileData(FILE_UNIT_INFO_ROM)) = False Then
                Call MsgConfirm(frmParaStr(58))
                Exit Sub
            End If

            '/*ファイルに記載されている情報のACコマンドを取得する*/
            Call ReadDataFile(dlgOpenFileOpen.FileName, 1)


        End If
        Exit Sub

L0:
        ' Error number 2 ends the handler quietly; any other number turns error handling off
        ' before Resume.
        If (Err.Number <> 2) Then
            On Error GoTo 0
            Resume
        End If

    End Sub


    ''' <summary>
    ''' Reads parameters from the unit. The serial path runs UnitCheck, the optional SMD
    ''' information, the amp id for "EY01", and then UploadPara after the user agrees; the VLC path
    ''' uploads through cVlc instead. Every failure jumps to L0.
    ''' </summary>
    Private Sub cmdRead_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRead.Click
        Dim piddata As Long
        Dim DataType As Short
        Dim DataIndex As Short
        Dim DataValue As Integer
        Dim piddata2 As Double
        Dim comResult2 As frmCommu.comResult
        Dim adjFormRet As Boolean
        ' Starts False so that frmSMD stays hidden when the unit has no SMD command.
        adjFormRet = False


        Me.Enabled = False


        If Not gbVlcMode Then

            '/* 状態チェック */
            If UnitCheck() <> frmCommu.comResult.rcvack Then GoTo L0 '//#OK

            'SMDコマンドは機器側に設定されているかどうかをフラグで取得する
            'SMDコマンドがあればIDX=1、それ以外なら0をとする
            If readSMDenb() = True Then
                ' mlCommSmde receives the unit's SMD flag, and adjustForm resizes the form for it;
                ' it returns True only for the SMD layout.
                If CommGetParaData(MC_SUT_SMDE, mlCommSmde) <> frmCommu.comResult.rcvack Then GoTo L0   'EY01以外のSMDコマンドのDATATYPEは205
                adjFormRet = adjustForm(gsCrRomType, mlCommSmde)
                If adjFormRet = True Then
                    ' The extra information is read only when the SMD layout was chosen; otherwise
                    ' the fields are cleared.
                    If ReadInformation() <> frmCommu.comResult.rcvack Then GoTo L0      'SMDコマンドを複数回受信する
                Else
                    clearInfo()
                End If
            Else
                ' Without an SMD command the flag is set to 0 so later code sees the default
                ' layout.
                mlCommSmde = 0
            End If

            'EY01の時はAmpIdを取得する
            If Strings.Left(gsCrRomType, 4) = "EY01" Then 'EY01の時はSTD IF(1)に分岐
                ' This block opens the port itself and closes it before leaving on both the
                ' failure path and the success path.
                frmCommu.comOpen(gComPort)

                ' Requests variable type 2, index 6; the code then takes DataValue as the result
                ' of the call.
                DataType = 2
                DataIndex = 6
                ' piddata has not been assigned yet, so DataValue starts at 0.
                DataValue = piddata
                comResult2 = CommGetInvCtrlVariable2(DataType, DataIndex, DataValue)
                piddata = DataValue
                If comResult2 <> frmCommu.comResult.rcvack Then
                    frmCommu.comClose()
                    GoTo L0
                End If
                ' Integer division by &H10000 keeps the upper 16 bits; for example
                ' &H00050000 gives 5.
                piddata = piddata \ &H10000


                ' The 16-bit id from the upper half is turned into the amp name kept in msAmpId.
                msAmpId = convAmpid2AmpName(CInt(piddata)) 'eeppromから読み込んだID番号からampidを表すchar値を作る】

                frmCommu.comClose()
            End If


            ' A result of 0 means the user declined; any other result goes on to the upload.
            If MsgConfirm(frmParaStr(41)) <> 0 Then   '/* N */

                '/* ハイブリッドの読込み */
                If UploadPara() = frmCommu.comResult.rcvack Then
                    ' Passing False shows the Excel, save, open, compare and write panels, because
                    ' SetTransferOnly inverts its argument.
                    Call SetTransferOnly(False)
                End If
            End If

            ' The SMD frame follows adjustForm's result even when the upload was declined.
            frmSMD.Visible = adjFormRet

        Else    'FCBバイパス制御

            ' If the port can't be opened nothing else happens. If the user declines, the port is
            ' closed again; if the user agrees, it is left open for UploadParaVlc.
            If cVlc.OpenPort(gComPort) Then
                Call MsgInfomation(frmParaStr(70))
                If MsgConfirm(frmParaStr(41)) <> 0 Then  '/* N */
                    'FCBバイパスで作動パラ取得
                    If UploadParaVlc() = frmCommu.comResult.rcvack Then
                        Call SetTransferOnlyVlc(False)
                    End If
                Else
                    Call cVlc.ClosePort()
                End If
            End If

        End If
        ' On the normal path the form is restored and the status bar shows ROM type, revision and
        ' parameter unit type as "rom-rev (Prm:unit)".
        Me.Enabled = True
        Call Activate()
        Call SetVerToStatusBar(gsCrRomType & "-" & gsCrRevType & " (Prm:" & gsCrUnitType & ")")
        '/* 戻りは画面初期状態 */
        Exit Sub
' Failure path: the same restore as the normal path, plus message 50.
L0:
        Me.Enabled = True
        Call Activate()
        Call SetVerToStatusBar(gsCrRomType & "-" & gsCrRevType & " (Prm:" & gsCrUnitType & ")")
        MsgInfomation((frmParaStr(50)))


    End Sub
    ''' <summary>
    ''' Switches the form between the SMD layout and the default layout. The height is scaled by the
    ''' resize width ratio, the base size in _form_resize and formWidth/formHeight are updated, and
    ''' the form is re-laid out. Returns True only for DEF_SMDE_SMD; if getAdjustFormEnb is False it
    ''' returns False and changes nothing. For example, a base height of 600 with ratio 1.25 gives
    ''' 750.
    ''' </summary>
    Private Function adjustForm(ByVal sCrRomType As String, ByVal lSmde As Integer) As Boolean
        Dim width_ratio As Double
        Dim isSMD As Boolean = False

        If getAdjustFormEnb() = False Then Exit Function    'ベース指令値のコマンドを送信不可なら処理を中断する

        width_ratio = _form_resize.getWidthRatio

        ' The SizeChanged handler is detached while Height is set so that frmPara_SizeChanged
        ' doesn't react to this change; it is attached again before FormReSize.
        RemoveHandler Me.SizeChanged, AddressOf frmPara_SizeChanged
        If lSmde = DEF_SMDE_SMD Then
            Me.Height = CInt(SIZE_SMD_FORM_H * width_ratio)
            isSMD = True

            _form_resize.updateOrgFormSize(SIZE_SMD_FORM_W, SIZE_SMD_FORM_H)

            formWidth = SIZE_SMD_FORM_W
            formHeight = SIZE_SMD_FORM_H

        Else
            Me.Height = CInt(SIZE_DEF_FORM_H * width_ratio)
            isSMD = False
            ' The default layout also hides the SMD frame here.
            frmSMD.Visible = False

            _form_resize.updateOrgFormSize(SIZE_DEF_FORM_W, SIZE_DEF_FORM_H)

            formWidth = SIZE_DEF_FORM_W
            formHeight = SIZE_DEF_FORM_H

        End If
        AddHandler Me.SizeChanged, AddressOf frmPara_SizeChanged

        FormReSize()

        Return isSMD
    End Function

    ''' <summary>
    ''' Gives the same answer as readSMDenb.
    ''' </summary>
    Private Function getAdjustFormEnb() As Boolean
        If readSMDenb() = True Then
            Return True
        Else
            Return False
        End If
    End Function

    '''
    ''' <summary>
    ''' ファイル読込
    ''' </summary>
    ''' <param name="eventSender"></param>
    ''' <param name="eventArgs"></param>
    ''' <remarks></remarks>
    Private Sub cmdFileRead_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFileRead.Click
        ' Opens a parameter file. It fixes the start folder, shows the dialog and parses the
        ' header. When online, the ROM type and both pump capacities must match the unit; when
        ' offline, the comm type is set from the file's ROM string. It then loads the data with
        ' ReadDataFile mode 0, remembers the folder and file, sets the layout from the file's SMD
        ' field and enables the grid.
        Dim nFindPoint As Short
        Dim sFileData(14) As String
        Dim nRomCode As Short
        Dim lUnitID As Integer
        Dim nCapaL_data As Short
        Dim nCapaH_data As Short
        Dim sSts As Boolean
        Dim arrDirParts As String()
        Dim dicIndex As Dictionary(Of String, String) = New Dictionary(Of String, String)
        Dim nSmdeFile As Integer
        Dim adjFormRet As Boolean


        On Error GoTo L1
        ' If the remembered folder no longer exists, the parent of the application folder is used:
        ' "C:\App\bin" splits into three parts, the last is dropped, and "C:\App" remains.
        If (Not ExistFolder(msFileOpenCurDir)) Then

            arrDirParts = Split(My.Application.Info.DirectoryPath, "\")
            ReDim Preserve arrDirParts(UBound(arrDirParts) - 1)

            msFileOpenCurDir = Join(arrDirParts, "\")
        End If
        With dlgOpenFileOpen
            .InitialDirectory = msFileOpenCurDir
            ' The last opened file name is preselected in the dialog.
            .FileName = msFileOpenCurFile
            .DefaultExt = "txt"
            .CheckFileExists = True
            .CheckPathExists = True
            .CheckPathExists = True
            .Filter = frmParaStr(6)
            .ShowReadOnly = False
            If (.ShowDialog() = Windows.Forms.DialogResult.Cancel) Then
                Exit Sub
            End If

        End With

        '/* ファイルからデータ読み取り */
        On Error GoTo L0
        If dlgOpenFileOpen.FileName <> "" Then
            sSts = pf.SerchInfoDic(dlgOpenFileOpen.FileName, sFileData, dicFile)

            ' Characters 3 and 4 of the ROM string are read as hex, so "EY10" gives "10", which is
            ' 16.
            nRomCode = CShort("&H" & Mid(sFileData(FILE_UNIT_INFO_ROM), 3, 2))
            lUnitID = CInt(sFileData(FILE_UNIT_INFO_UnitID))

            'フォームサイズ変更用情報
            nCapaL_data = CShort(sFileData(FILE_UNIT_INFO_PUMP_L))
            nCapaH_data = CShort(sFileData(FILE_UNIT_INFO_PUMP_H))


            If Not sSts Then
                Call MsgWarning(frmParaStr(8))
                Exit Sub
            End If
            ' After parsing, errors go back to the L1 handler.
            On Error GoTo L1

            '/*ファイルに記載されている情報のACコマンドを取得する*/
            If gbOffLine = False Then
                'リア側コントローラの違いをチェックする
                If SameRomTypeController(sFileData(FILE_UNIT_INFO_ROM)) = False Then
                    Call MsgConfirm(frmParaStr(58))
                    Exit Sub
                Else
                    ' The file's pump capacities must equal the unit's, held in gIPumpCapaH and
                    ' gIPumpCapaL; a mismatch shows message 64 and loads nothing.
                    If (gIPumpCapaH <> nCapaH_data) Or (gIPumpCapaL <> nCapaL_data) Then
                        Call MsgConfirm(frmParaStr(64))
                        Exit Sub
                    End If
                End If
            Else

                'IMAの時にSTD IF(2)にする為にgiCommType 値を設定する
                CommHyb.sCrRomTypeSetCommType(sFileData(FILE_UNIT_INFO_ROM))
            End If

            'オフライン時にてWritingコマンドはなし
            Call ReadDataFile(dlgOpenFileOpen.FileName, 0)

            ' フォルダ情報に関する処理
            nFindPoint = InStrRev(dlgOpenFileOpen.FileName, "\")

            If nFindPoint = 0 Then
                msFileOpenCurFile = dlgOpenFileOpen.FileName
            Else
                msFileOpenCurDir = Strings.Left(dlgOpenFileOpen.FileName, nFindPoint - 1)
                msFileOpenCurFile = Mid(dlgOpenFileOpen.FileName, nFindPoint + 1)

            End If
            txtFileName.Text = dlgOpenFileOpen.FileName

            ' TryParse leaves 0 when the SMD field isn't a number, which gives the default layout.
            Integer.TryParse(sFileData(FILE_UNIT_INFO_SMDE), nSmdeFile)
            adjFormRet = adjustForm(sFileData(FILE_UNIT_INFO_ROM), nSmdeFile)

            frmSMD.Visible = adjFormRet


            ' The grid, disabled at load, becomes editable only after a file has been loaded.
            grdParaData.Enabled = True
        End If

        ' Offline, passing False shows the Excel and save panels, because SetFileEditOnly inverts
        ' its argument.
        If gbOffLine = True Then
            Call SetFileEditOnly((False))
        End If

        Exit Sub


L0:
        sSts = False

        Resume Next

L1:
        If (Err.Number <> 2) Then
            On Error GoTo 0
            Resume
        End If

    End Sub


    ''' <summary>
    ''' With no file name shown it falls back to Save As. Otherwise it counts empty values and
    ''' refuses to save while the count is above 0, putting the count into message 2.
    ''' </summary>
    Private Sub cmdFileSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFileSave.Click
        Dim nNumVal As Short

        Me.Enabled = False

        'ファイルに選択無しの場合
        If txtFileName.Text = "" Then
            Call SaveAs()
        Else
            nNumVal = GetValueSpaceCount()

            'データ未入力の項目が存在する場合、セーブ出来ない
            If GetValueSpaceCount() > 0 Then
                ' MakeStr fills message 2 with the count and 0.
                Call MsgWarning((MakeStr(frmParaStr(2), CStr(nNumVal), CStr(0))))
            Else
                ' Saves to the remembered folder and file, not to the text in txtFileName. Under Mono
                ' the dialogs give "/" paths: the folder stays empty and the file holds the whole path.
                Call SaveDataFile(If(msFileOpenCurDir = "", msFileOpenCurFile, msFileOpenCurDir + "\" + msFileOpenCurFile))
            End If
        End If


        Me.Enabled = True
        Call Activate()

    End Sub

    ''' <summary>
    ''' Always asks for a name, whatever txtFileName holds.
    ''' </summary>
    Private Sub cmdFileSaveAs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFileSaveAs.Click

        Call SaveAs()

    End Sub
    ''' <summary>
    ''' Downloads the grid to the unit. The port opened here is closed at L0, which both failures
    ''' and normal completion reach. It checks in order: program id, unit id and pump capacity can
    ''' be read; ROM type matches and Judge3AxisSpeedCtrl is False (message 58); capacities match
    ''' (message 64); no empty values (message 39); the user confirms (message 40).
    ''' </summary>
    Private Sub cmdWrite_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWrite.Click
        Dim modelName As String
        Dim downloadFile As String
        Dim sCrDate As String
        Dim uType As Short
        Dim uID As Integer
        Dim CapaL, CapaH As Short
        Dim lCommSMD As String 'コマンド制御用（SMD）
        Dim bFactoryAjustParaEnb As Boolean

        Me.Enabled = False

        'ペースト時は表示が崩れる為 //#SP126 11:32 2016/3/29 修正
        grdParaData.Visible = False

        frmCommu.comOpen(gComPort)

        '/* 状態チェック */
        If CommGetProgID(modelName, downloadFile, sCrDate, uType, lCommSMD) <> frmCommu.comResult.rcvack Then GoTo L0

        ' uType obtained with the program id is needed for the unit id and pump queries.
        If CommGetUnitID(uType, uID) <> frmCommu.comResult.rcvack Then GoTo L0

        If CommGetPump(uType, uID, CapaL, CapaH) <> frmCommu.comResult.rcvack Then GoTo L0

        'ROMタイプの違いをチェックする
        If SameRomTypeController(modelName) = False Or Judge3AxisSpeedCtrl(modelName, uID) Then
            Call MsgConfirm(frmParaStr(58))

            'ポンプ容量の違いをチェックする
        ElseIf (gIPumpCapaH <> CapaH) Or (gIPumpCapaL <> CapaL) Then
            Call MsgConfirm(frmParaStr(64))

        Else

            Dim nNumVal As Short

            nNumVal = GetValueSpaceCount()
            If GetValueSpaceCount() > 0 Then
                Call MsgWarning((MakeStr(frmParaStr(39), CStr(nNumVal), CStr(0))))
            Else
                If MsgConfirm(frmParaStr(40)) <> 0 Then   '/* N */
                    ' Factory-adjust items are included by default; they are left out only when
                    ' the definitions contain one and the user answers anything but Yes.
                    bFactoryAjustParaEnb = True

                    If ExistFactoryAjustPara() Then
                        If MsgQuestion(frmParaStr(65)) <> MsgBoxResult.Yes Then
                            bFactoryAjustParaEnb = False
                        End If
                    End If
                    Call DownloadPara(bFactoryAjustParaEnb)
                End If
            End If

        End If

' Reached after both errors and normal completion, so the grid, port and form are always restored.
L0:

        '/* ペースト表示が崩れる為 //#SP126 11:32 2016/3/29 修正 */
        grdParaData.Visible = True

        frmCommu.comClose()

        Me.Enabled = True
        Call Activate()


    End Sub

    ''' <summary>
    ''' A MsgConfirm result of 0 cancels the close; FormClosed then runs only for a confirmed close.
    ''' </summary>
    Private Sub frmPara_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason


        If MsgConfirm(frmParaStr(1)) = 0 Then Cancel = True
        eventArgs.Cancel = Cancel
    End Sub

    ''' <summary>
    ''' Builds the window while it is hidden, records the design size in formWidth/formHeight before
    ''' clsResize takes its initial size, sets up the grid and globals, loads the profile and
    ''' strings, then fits the window to the screen and shows it while hiding the main window.
    ''' </summary>
    Private Sub frmPara_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim imageColumn As New DataGridViewImageColumn

        ' 一度非表示にする。
        Me.Hide()

        formWidth = Me.Width
        formHeight = Me.Height

        Dim nAreaWidth, nAreaHeight As Integer

        '/* フォームサイズのみ拡大・縮小時の大きさ変更をしない為 2016/5/26*/
        _form_resize = New clsResize(Me)
        _form_resize._get_initial_size()

        'グリッドコントロール（やや煩雑なのは、接続にデータグリッドビューを使っている為）

        grdParaData.ColumnCount = 8
        'Add Image Column 
        grdParaData.Columns.Insert(4, imageColumn)
        ' A null image cell then shows no image instead of the image column's default placeholder.
        grdParaData.Columns(4).DefaultCellStyle.NullValue = Nothing


        '行数
        grdParaData.RowCount = 500

        '/* セル選択時の色を設定（選択色に白色に）*/
        grdParaData.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        ' The selection colours match the normal white-on-black look, so selected cells don't
        ' stand out.
        grdParaData.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black


        '/* イメージリストを設定(Global) */
        CommonLib.gImgList = imgList

        '/* ファイルシステムオブジェクト生成(Global) */
        CommonLib.gFileSystem = CreateObject("Scripting.FileSystemObject")

        '/* profile作成 */
        Call ReadProfile()

        '///* UserMode */
        df.SetSuperUserMode(CommonLib.giSuperUser)
        ' ReadProfile and SetSuperUserMode run before the controller type list is filled.
        Call InitCmbContType()


        '/* 他言語文字列初期設定 */
        Call StrInit()

        '/* DataList作成 */
        Call pl.Initialize(Me.grdParaData, frmParaStr(48))
        '
        'ステータスバーを更新する
        Call RefreshStatusBar()

        'グリッドテキストを装飾する
        Me.grdParaData.Font = Me.Font

        ' Sized 0 to 1000; iType at the end of this method is sized 0 to 1024.
        ReDim sLabel(1000)

        ' cmdFileRead_Click enables the grid after a file has loaded.
        Me.grdParaData.Enabled = False


        '/* フォーム生成時の画面サイズ過大・過長防止(1) */
        nAreaWidth = System.Windows.Forms.SystemInformation.WorkingArea.Width
        ' Clamps the window to the working area and centres it: a 1920x1040 area with a 1000x800
        ' form gives location (460, 120).
        nAreaHeight = System.Windows.Forms.SystemInformation.WorkingArea.Height
        If nAreaWidth < Me.Width Then Me.Width = nAreaWidth
        If nAreaHeight < Me.Height Then Me.Height = nAreaHeight
        Location = New System.Drawing.Point(CInt((nAreaWidth - Me.Width) / 2), CInt((nAreaHeight - Me.Height) / 2))

        Call FormReSize()

        MyBase.Show()

        '/* 機器選択画面を非表示 */
        frmMain.Visible = False


        ' Clearing the current cell means no cell appears selected at start.
        Me.grdParaData.CurrentCell = Nothing

        ReDim iType(1024)

    End Sub

    ''' <summary>
    ''' Sets online mode. The ByRef flag is inverted, so the caller's variable flips and passing
    ''' False shows the Excel, save, open, compare and write panels. The write button is always
    ''' hidden in VLC mode, and default comparison is hidden for the ECO and AKZ comm types.
    ''' </summary>
    Public Sub SetTransferOnly(ByRef bCtrlEnb As Boolean)

        '/* 操作部反転 */
        bCtrlEnb = Not bCtrlEnb
        gbOffLine = False
        frmTransfer.Visible = True
        frmExcel.Visible = bCtrlEnb
        frmFileSave.Visible = bCtrlEnb
        frmFileOpen.Visible = bCtrlEnb

        'MC独自Adapterなら別制御（ダウンロード選択は無し）
        If gbVlcMode = True Then
            cmdWrite.Visible = False
        Else
            cmdWrite.Visible = bCtrlEnb
        End If

        frmCmpData.Visible = bCtrlEnb

        If giCommType = COMM_TYPE_ECO Or giCommType = COMM_TYPE_AKZ Then
            CmdCmpDefault.Visible = False
        Else
            CmdCmpDefault.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Online mode for the VLC path: the inverted flag controls only the Excel panel, and save,
    ''' open, write and both compare controls are hidden.
    ''' </summary>
    Public Sub SetTransferOnlyVlc(ByRef bCtrlEnb As Boolean)

        '/* 操作部反転 */
        bCtrlEnb = Not bCtrlEnb
        gbOffLine = False
        frmTransfer.Visible = True
        frmExcel.Visible = bCtrlEnb
        frmFileSave.Visible = False
        frmFileOpen.Visible = False
        cmdWrite.Visible = False
        frmCmpData.Visible = False
        CmdCmpDefault.Visible = False

    End Sub


    ''' <summary>
    ''' Offline mode: the open panel is always shown, transfer and compare are hidden, and the
    ''' inverted flag controls the Excel and save panels.
    ''' </summary>
    Public Sub SetFileEditOnly(ByRef bCtrlEnb As Boolean)

        '/* 操作部反転 */
        bCtrlEnb = Not bCtrlEnb
        gbOffLine = True
        frmFileOpen.Visible = True
        frmTransfer.Visible = False
        frmCmpData.Visible = False
        frmExcel.Visible = bCtrlEnb
        frmFileSave.Visible = bCtrlEnb

    End Sub

    ''' <summary>
    ''' Runs only after a close the user confirmed: it closes the port, saves the profile and brings
    ''' back the main window.
    ''' </summary>
    Private Sub frmPara_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '/* 通信クローズ */
        frmCommu.comClose()

        '/* profile書込み */
        WriteProfile()

        '/* 機器選択画面表示 */
        frmMain.Visible = True
    End Sub

    ''' <summary>
    ''' Edits one parameter. Grid row n maps to definition item n - 1, so row 0 does nothing. The
    ''' row is highlighted, the item's limits, scale and help are fetched, and the current value
    ''' goes to the input dialog. If the user confirms, the value is converted, stored and marked as
    ''' changed.
    ''' </summary>
    Private Sub grdParaData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdParaData.Click
        Dim nSelRow As Short
        Dim sGrp As String
        Dim iNum As Short
        Dim sName As String
        Dim lMinVal As Integer  'データ項目の下限
        Dim lMaxVal As Integer  'データ項目の上限
        Dim dMulti As Double
        Dim iSpecial As Short
        Dim sUnit As String 'Japn単位
        Dim nSelMulti As Integer
        Dim sHelpStr As String

        nSelRow = CShort(grdParaData.CurrentCell.RowIndex - 1)
        If nSelRow < 0 Then Exit Sub

        '/* 選択行を示す */
        Call pl.SelectItem(nSelRow, 1)
        ' DoEvents lets the highlight paint before the modal input dialog opens.
        System.Windows.Forms.Application.DoEvents()

        '定義ファイルのデータ取得
        Call df.GetItem(nSelRow, sGrp, iNum, sName, lMinVal, lMaxVal, dMulti, iSpecial, sUnit)

        '表示データタイプの変換
        Call cnvSpecialPara(nSelRow, sGrp, iNum, sName, lMinVal, lMaxVal, dMulti, iSpecial, sUnit, nSelMulti)

        'Help用データを配置するのに必要
        sHelpStr = df.GetHelp(nSelRow)

        '値取得を行う前に変換を行う
        nSelMulti = pl.GetValueMulti(nSelRow, dMulti)
        ' Integer.MinValue means the item has no value yet, so the dialog starts at 0.
        If nSelMulti = Integer.MinValue Then
            nSelMulti = 0
        End If

        '/* 入力処理 */
        inDlg.InitializeMulti(sGrp, iNum, sName, lMinVal, lMaxVal, dMulti, sUnit, sHelpStr, nSelMulti)


        Call pl.SelectItem(nSelRow, 0)

        '入力を続行する場合
        If inDlg.miState = 1 Then

            '/* 流量系の場合→リスト上の値をrpmに変換 */
            If ParaFlow(iSpecial) Then        '流量系コマンドタイプの場合
                ' A flow value is scaled by dMulti to L/min and converted to rpm before storing;
                ' the list itself keeps rpm.
                inDlg.mlValue = ParaCnvLmin2RpmPara((inDlg.mlValue * dMulti), iSpecial, iNum)
            End If


            'PresetTimeの特殊処理

            If iSpecial = SPE_500to0 Then
                ' SPE_500to0 items are stored 500 higher than entered, so an entry of 20 becomes
                ' 520.
                inDlg.mlValue = inDlg.mlValue + 500
            End If

            '表示用データを配置する前に上記で変換したデータを元に戻す
            Call cnvSpecialParaAfter(nSelMulti, iSpecial)


            '/* データ設定 */

            Call UpdateListValue(nSelRow, inDlg.mlValue)
            '/* 変更マークをつける */
            Call pl.SetMark(nSelRow, 6)

        End If


    End Sub

    ''' <summary>
    ''' When no "Excel.Application" type is registered, GetTypeFromProgID returns Nothing and the
    ''' grid goes to CSV instead; the wait dialog is closed after either path.
    ''' </summary>
    Private Sub cmdExcelOutput_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExcelOutput.Click

        Me.Enabled = False

        'ExcelアプリケーションがPCにインストールされていない場合
        If IsNothing(GetTypeFromProgID("Excel.Application")) Then
            'CSV書き込み処理
            WriteFlexGrid2Csv()

        Else

            'EXCEL出力処理（既存）
            WriteFlexGrid2Excel()

        End If

        Me.Enabled = True
        Call Activate()
  
        gWaitDlg.CloseEx()

    End Sub

    ''' <summary>
    ''' Writes a CSV: a ROM line, a parameter-type line, six SMD lines when the SMD frame is shown,
    ''' then the grid rows through cFg, and finally it remembers the folder. Cancelling the dialog
    ''' goes straight to L1; an error shows message 19 and then falls into L1 to close the file.
    ''' </summary>
    Public Sub WriteFlexGrid2Csv()
        Dim sWriteFileCsv As String
        Dim nFileNumB As Short
        Dim nChrPos As Integer


        On Error GoTo L0

        If getSaveFileCsv(sWriteFileCsv) = False Then GoTo L1


        If sWriteFileCsv <> "" Then

            Me.Enabled = False
            nFileNumB = FreeFile()
            FileOpen(nFileNumB, sWriteFileCsv, OpenMode.Output)

            PrintLine(nFileNumB, INFO_ROM & gsCrRomType & " REV:" & gsCrRevType & " SUM:" & gsCrRomSum)
            PrintLine(nFileNumB, INFO_PARA & gsCrUnitType)

            'SMD導入後の情報
            If frmSMD.Visible = True Then
                Dim smd As Object = 0
                If frmSMD.Visible = True Then smd = 1
                ' Line breaks are removed so multi-line text stays on one CSV line.
                PrintLine(nFileNumB, INFO_MODEL & txtModel.Text.Replace(vbCrLf, ""))
                PrintLine(nFileNumB, INFO_MODIFIER & txtModifier.Text.Replace(vbCrLf, ""))
                PrintLine(nFileNumB, INFO_ORDER_NUMBER & txtOrder.Text.Replace(vbCrLf, ""))
                PrintLine(nFileNumB, INFO_MODIFIER_DATE & txtModifierDate.Text.Replace(vbCrLf, ""))
                PrintLine(nFileNumB, INFO_PUMP_L & txtPumpCapaL.Text.Replace(vbCrLf, "") & "[cc/rev]")
                PrintLine(nFileNumB, INFO_PUMP_H & txtPumpCapaH.Text.Replace(vbCrLf, "") & "[cc/rev]")
            End If

            cFg.WriteParaFlexGrid2Csv(nFileNumB, grdParaData)


            Me.Enabled = True

            FileClose(nFileNumB)
            FreeFile()
            Me.Activate()

            ' Keeps the folder part of the saved path, the same value getSaveFileCsv already
            ' stored.
            nChrPos = InStrRev(sWriteFileCsv, "\")
            If nChrPos <> 0 Then

                'SAVE　時のDEFDIRをカレントにする
                'SAVE時のファイルパスを代入
                msFileOpenCurDir = Strings.Left(sWriteFileCsv, nChrPos - 1)

            End If


        End If

        Exit Sub

L0:
        Call MsgInfomation(frmParaStr(19))

L1:
        FileClose(nFileNumB)
        FreeFile()


    End Sub

    ''' <summary>
    ''' Shows a CSV save dialog with an overwrite prompt. It returns False when no name was chosen
    ''' (FileName is reset to "" first, so cancelling leaves it empty) or when an error occurs.
    ''' Otherwise it sets sStr and remembers the folder: "D:\out\p.csv" leaves "D:\out".
    ''' </summary>
    Private Function getSaveFileCsv(ByRef sStr As String) As Boolean
        Dim sSplitFilePath() As String
        Dim bRet As Boolean

        On Error GoTo L0

        bRet = True

        With dlgOpenFileSave
            '/* 前回のPATHを開く */
            .InitialDirectory = msFileOpenCurDir
            .FileName = ""
            .DefaultExt = "csv"
            .Filter = " csv file(*.csv)| *.csv"
            .OverwritePrompt = True
            '/* ダイアログ表示 */
            .ShowDialog()


            If .FileName = "" Then
                bRet = False
            End If

        End With


        If dlgOpenFileSave.FileName <> "" Then

            '//# 各項目情報分割,作成

            sStr = dlgOpenFileSave.FileName

            '//# 各項目情報分割,作成 
            '//# 配列数を一つ減らしてPATHを記録
            sSplitFilePath = Split(dlgOpenFileSave.FileName, "\")
            ReDim Preserve sSplitFilePath(sSplitFilePath.GetUpperBound(0) - 1)
            'Joinは文字列の連結
            msFileOpenCurDir = Join(sSplitFilePath, "\")

        End If

        Return bRet

L0:
        Return False
    End Function


    '//#==============================================================================
    '//#
    '//# Function Name : Public Sub WriteFlexGrid2Excel()
    '//#
    '//# Function : Make excel sheet when ordinary type.
    '//#          : FlexGridからExcelにデータを貼り付ける主元となる部分
    '//# Retun : None.
    '//# PARAM : None
    '//#==============================================================================
    Public Sub WriteFlexGrid2Excel()

        '/* エクセル用 basic2s */
        Dim excel_data_1(1, 0) As String
        ' A single empty cell written at H1.
        Dim excel_data_2(0, 0) As String
        '/* 追加用 smd */
        Dim excel_data_3(5, 0) As String

        '/* シート作成 */

        gExl = ExcelSheetCreate()

        '2014/10/17 追加 basic2s  (1行目)

        excel_data_1(0, 0) = INFO_ROM & gsCrRomType & " REV:" & gsCrRevType & " SUM:" & gsCrRomSum
        ' The second line adds the program version as Major.Minor.Build.
        excel_data_1(1, 0) = INFO_PARA & gsCrUnitType & "   HYBRID-WIN:" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build

        '2014/9/31 追加 basic2s  (1行目)
        cExl.writeRangeStr(gExl, excel_data_1, "A1")

        'パラメータシート（1行目）
        cExl.writeRangeStr(gExl, excel_data_2, "H1")


        'Basic2s対応（4行目～）

        '追加 basic2s　（4行目～）
        Dim nstartRow As Integer
        If frmSMD.Visible = True Then
            excel_data_3(0, 0) = "Model: " & txtModel.Text.Replace("\r\n", "")
            excel_data_3(1, 0) = "Modifier: " & txtModifier.Text.Replace("\r\n", "")
            excel_data_3(2, 0) = "Order number: " & txtOrder.Text.Replace("\r\n", "")
            excel_data_3(3, 0) = "ModifierDate: " & txtModifierDate.Text.Replace("\r\n", "")
            excel_data_3(4, 0) = "PumpL: " & txtPumpCapaL.Text.Replace("\r\n", "") & "[cc/rev]"
            excel_data_3(5, 0) = "PumpH: " & txtPumpCapaH.Text.Replace("\r\n", "") & "[cc/rev]"

            ' With the six SMD rows, which start at A3, the grid starts at row 5 + 5 + 1 = 11;
            ' otherwise it starts at row 5.
            nstartRow = 5 + excel_data_3.GetUpperBound(0) + 1

        Else
            nstartRow = 5
        End If

        ' The array is written at A3 in both cases; without SMD its cells are empty.
        cExl.writeRangeStr(gExl, excel_data_3, "A3")


        'パラメータシートの転記
        Dim startAddress As String = "B" + nstartRow.ToString()

        '「Excel出力中」メッセージを表示する
        gWaitDlg.Initialize(frmParaStr(62), 3)  'パラメーターの場合「Excel出力中です。しばらく。
        gWaitDlg.cmdCancelVisible(False)
        gWaitDlg.Show()

        'FlexGrid名、startAddress（"B1"とか）
        gWaitDlg.SetProgress(1)

        '1項目ごとのシート
        cExl.WriteFlexGrid2Excel(gExl, grdParaData, startAddress)

        gWaitDlg.SetProgress(2)
        'ライン描画
        cExl.WriteFlexGrid2Line(gExl, grdParaData, startAddress)

        gWaitDlg.SetProgress(3)

        '元の章の大きさにする
        cExl.FitColsB(gExl)


        '/* 表示 */
        cExl.VisibleEnb()


        'Excelアプリケーションを閉じるのとExcelの終了判定 
        cExl.EndApp()

    End Sub

    ''' <summary>
    ''' The sheet returned here is kept in gExl, and every later write in WriteFlexGrid2Excel
    ''' targets it.
    ''' </summary>
    Private Function ExcelSheetCreate() As Excel.Worksheet
        ExcelSheetCreate = cExl.CreateSheet(EXCEL_SHEET_PARA)
    End Function


End Class
