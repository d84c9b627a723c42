''' <summary>
''' Edits the Ethernet settings of a connected unit. It reads the parameters through CommHyb into
''' the shared cPara value array, then shows them in address text boxes, radio buttons, a protocol
''' combo and two 16-row input/output grids that are filled from tree views. A read through
''' btnReLoad_Click has to come first: it builds the trees and grids once, fills cPara through
''' readParaAll, records the ROM type and enables the editing groups and the write button.
''' btnParaSet_Click copies the controls back into cPara and sends each used parameter to the unit.
''' btnFileSave_Click and btnFileRead_Click store and restore the same values as tab-separated key
''' lines, and the form keeps its aspect ratio while resized and remembers its size and file path in
''' an ini file.
''' </summary>
Public Class frmIEther
    '****************************************************************************
    '*
    '*  < IEther configuration >
    '*
    '****************************************************************************

    '-------------------------------------------------------
    ' 定数
    '-------------------------------------------------------
    Const INI_FILE_NAME As String = ".\HybridWin.ini"

    '-------------------------------------------------------
    ' 構造体
    '-------------------------------------------------------
    'コントロール座標構造体
    Structure RECT
        ''' <summary>
        ''' The field order left, top, right, bottom follows the Win32 RECT layout, so WndProc can
        ''' read and write the WM_SIZING rectangle through Marshal with this structure.
        ''' </summary>
        Dim left As Integer
        Dim top As Integer
        Dim right As Integer
        Dim bottom As Integer
    End Structure

    '-------------------------------------------------------
    ' 変数
    '-------------------------------------------------------
    Dim IEtherStr(100) As String
    ''' <summary>
    ''' Shared store of all parameter values. iValue is indexed by clsIEPara.C_NUM, iNum gives the
    ''' device parameter number for each index or NOT_USE, and min/max bound the loops in
    ''' readParaAll, btnParaSet_Click and btnFileRead_Click.
    ''' </summary>
    Dim cPara As New clsIEPara      'e-CON制御パラメータ
    ''' <summary>
    ''' Set after the first successful tree and grid build in btnReLoad_Click, so later reads do not
    ''' add the tree nodes a second time.
    ''' </summary>
    Dim mbInit As Boolean = False	'初期化完了フラグ
    Dim prof As New Profile
    ''' <summary>
    ''' Late-bound map object. initSelectPara points it at mClsMapSutInj for EY04 units, and
    ''' getParaDispStr calls getStrs on it, so it must be set before any ID is displayed.
    ''' </summary>
    Dim mClsMap = New Object
    Dim mClsMapSutInj As New clsIEMapSutInj
    ''' <summary>
    ''' The position of each entry is also its bit in the supported-protocol mask. The digit before
    ''' the colon is the protocol code stored in C10_CTYE, which setCtrlProtocol, btnParaSet_Click
    ''' and SaveDataFile read as the first character.
    ''' </summary>
    Dim mProtocols() As String = {"0:EtherNet/IP", "1:EtherCAT", "2:ModbusTCP", "3:PROFINET"}

    ''' <summary>
    ''' Indexes of the tree roots and of msParas. The output tree omits MONITOR, so initSelectPara
    ''' shifts its roots down by one.
    ''' </summary>
    Enum NODE As Integer
        MONITOR = 0
        PARAMETER = 1
        PQ_PARA = 2
    End Enum
    'Ethernet値を設定
    Structure typFBpara
        Dim sName As String
        Dim sAry() As String
    End Structure
    Structure typMAP
        Dim sName As String
        Dim sAry() As String
    End Structure

#Region "変数 ファイル関係"
    ''' <summary>
    ''' Full path of the last saved or loaded file. It is read from and written back to the ini
    ''' file, and it seeds the folder and name of both file dialogs.
    ''' </summary>
    Dim msSaveFile As String    '操作パラメータφセーブファイル名
    ''' <summary>
    ''' ROM type captured after a successful read. btnParaSet_Click compares its first four
    ''' characters with the currently connected unit before writing.
    ''' </summary>
    Dim msReadRom As String     'ReadしたROM機種名
#End Region

#Region "定数 イメージリスト・列"
    'イメージリストのインデックス
    Const IMGL_FOLDER_CLOSE As Integer = 0
    Const IMGL_FOLDER_OPEN As Integer = 1
    Const IMGL_SET As Integer = 2
    Const IMGL_CURRENT As Integer = 3
    Const IMGL_SELECTED As Integer = 4

    'データグリッドビューの列インデックス
    Const COL_NUM As Integer = 0
    Const COL_SELECT As Integer = 1
    Const COL_SIGN As Integer = 2
    Const COL_NAME As Integer = 3
#End Region

#Region "定数 ファイル関係"
    '-------------------------------------------------------
    '　各種機能書込みパラメータ番号
    '-------------------------------------------------------
    '【設定ファイル内】
    'ファイルヘッダ情報
    Const FILE_PARA_HYBRID_WIN As String = "HYBRID_WIN :"    'ファイル作成ソフト
    Const FILE_PARA_ROM As String = "ROM :"          'ROM種別
    Const FILE_PARA_REV As String = "REV :"          'REV種別
    Const FILE_PARA_SUM As String = "SUM :"          'SUM種別
    Const FILE_PARA_PARA As String = "PARA :"          'PARA種別

    '-------------------------------------------------------
    '　各種機能書込みパラメータ番号
    '-------------------------------------------------------
    Const FILE_PARA_DHCP As String = "Use DHCP :"
    Const FILE_PARA_IP1 As String = "IP Address1 :"
    Const FILE_PARA_IP2 As String = "IP Address2 :"
    Const FILE_PARA_IP3 As String = "IP Address3 :"
    Const FILE_PARA_IP4 As String = "IP Address4 :"
    Const FILE_PARA_SUBNET1 As String = "Subnet Mask1 :"
    Const FILE_PARA_SUBNET2 As String = "Subnet Mask2 :"
    Const FILE_PARA_SUBNET3 As String = "Subnet Mask3 :"
    Const FILE_PARA_SUBNET4 As String = "Subnet Mask4 :"
    Const FILE_PARA_GATEW1 As String = "Default Gateway1 :"
    Const FILE_PARA_GATEW2 As String = "Default Gateway2 :"
    Const FILE_PARA_GATEW3 As String = "Default Gateway3 :"
    Const FILE_PARA_GATEW4 As String = "Default Gateway4 :"
    Const FILE_PARA_ET_E As String = "Ethernet enable :"
    Const FILE_PARA_DM_S As String = "Command select :"
    Const FILE_PARA_PROTOCOL As String = "Selected Protocol :"
    Const FILE_PARA_SLAVE_ID As String = "Slave ID :"
    Const FILE_PARA_MAC As String = "Mac Address :"
    Const FILE_PARA_INPUT As String = "Input Data :"
    Const FILE_PARA_OUTPUT As String = "Output Data :"
    ''' <summary>
    ''' Insertion points for the row number: 10 is the length of "Input Data" and 11 that of "Output
    ''' Data". Insert(10, 3) therefore turns "Input Data :" into "Input Data3 :". The keys are
    ''' generated for rows 0 to 15.
    ''' </summary>
    Const FILE_PARA_INPUT_INSERT As Integer = 10
    Const FILE_PARA_OUTPUT_INSERT As Integer = 11
    Const FILE_PARA_INPUT1 As String = "Input Data1 :"
    Const FILE_PARA_INPUT2 As String = "Input Data2 :"
    Const FILE_PARA_INPUT3 As String = "Input Data3 :"
    Const FILE_PARA_INPUT4 As String = "Input Data4 :"
    Const FILE_PARA_INPUT5 As String = "Input Data5 :"
    Const FILE_PARA_INPUT6 As String = "Input Data6 :"
    Const FILE_PARA_INPUT7 As String = "Input Data7 :"
    Const FILE_PARA_INPUT8 As String = "Input Data8 :"
    Const FILE_PARA_INPUT9 As String = "Input Data9 :"
    Const FILE_PARA_INPUT10 As String = "Input Data10 :"
    Const FILE_PARA_INPUT11 As String = "Input Data11 :"
    Const FILE_PARA_INPUT12 As String = "Input Data12 :"
    Const FILE_PARA_INPUT13 As String = "Input Data13 :"
    Const FILE_PARA_INPUT14 As String = "Input Data14 :"
    Const FILE_PARA_INPUT15 As String = "Input Data15 :"
    Const FILE_PARA_INPUT16 As String = "Input Data16 :"
    Const FILE_PARA_OUTPUT1 As String = "Output Data1 :"
    Const FILE_PARA_OUTPUT2 As String = "Output Data2 :"
    Const FILE_PARA_OUTPUT3 As String = "Output Data3 :"
    Const FILE_PARA_OUTPUT4 As String = "Output Data4 :"
    Const FILE_PARA_OUTPUT5 As String = "Output Data5 :"
    Const FILE_PARA_OUTPUT6 As String = "Output Data6 :"
    Const FILE_PARA_OUTPUT7 As String = "Output Data7 :"
    Const FILE_PARA_OUTPUT8 As String = "Output Data8 :"
    Const FILE_PARA_OUTPUT9 As String = "Output Data9 :"
    Const FILE_PARA_OUTPUT10 As String = "Output Data10 :"
    Const FILE_PARA_OUTPUT11 As String = "Output Data11 :"
    Const FILE_PARA_OUTPUT12 As String = "Output Data12 :"
    Const FILE_PARA_OUTPUT13 As String = "Output Data13 :"
    Const FILE_PARA_OUTPUT14 As String = "Output Data14 :"
    Const FILE_PARA_OUTPUT15 As String = "Output Data15 :"
    Const FILE_PARA_OUTPUT16 As String = "Output Data16 :"
    Const FILE_PARA_FIRMWARE_VER As String = "Firmware Version :"
    Const FILE_PARA_STATION_ID As String = "Station ID :"
    Const FILE_PARA_DEVICE_NAME As String = "Device Name :"

#End Region

#Region "変数 フォーム操作関連"
    ' Instantiate clsResize.
    Dim _form_resize As clsResize

    ' Hold the initial width and height.
    Dim formWidth As Double
    ''' <summary>
    ''' Design-time size captured in Load before the saved size is applied. WndProc and formLimit
    ''' use the ratio of these two values to keep the window's aspect while it is dragged.
    ''' </summary>
    Dim formHeight As Double


    ' IEtherウィンドウサイズ
    '----------------
    Dim WM_SIZING As Integer = &H214    'ウィンドウのサイズ変更中を示すメッセージ

    '　ウィンドウサイズ変更中を示すメッセージが渡してくるパラメータ
    Dim WMSZ_LEFT As Integer = 1    '左
    ''' <summary>
    ''' These numbers are the wParam codes Windows sends with WM_SIZING to tell which edge or corner
    ''' is being dragged.
    ''' </summary>
    Dim WMSZ_RIGHT As Integer = 2    '右
    Dim WMSZ_TOP As Integer = 3    '上
    Dim WMSZ_TOPLEFT As Integer = 4    '左上
    Dim WMSZ_TOPRIGHT As Integer = 5    '右上
    Dim WMSZ_BOTTOM As Integer = 6    '下
    Dim WMSZ_BOTTOMLEFT As Integer = 7    '左下
    Dim WMSZ_BOTTOMRIGHT As Integer = 8    '右下

    'ディスプレイの画面解像度の変更を示すメッセージ
    Dim WM_DISPLAYCHANGE As Integer = &H7E

    ''' <summary>
    ''' OCT_SEPA is the separator that is counted and split on. OCT_SEPA_DISP pads it with spaces
    ''' for display, which is why every parser trims each octet.
    ''' </summary>
    Const OCT_SEPA As String = "."
    Const OCT_SEPA_DISP As String = " . "

    Const OCTET1 As Integer = 0
    Const OCTET2 As Integer = 1
    Const OCTET3 As Integer = 2
    Const OCTET4 As Integer = 3

    ''' <summary>
    ''' Used both as the number of dots in a valid address and as the upper bound of four-element
    ''' octet arrays such as iDisp(OCTET_TOTAL).
    ''' </summary>
    Const OCTET_TOTAL As Integer = 3

    '-----------------------------------
    '言語設定
    '-----------------------------------
    Const LangEN As Integer = 0     '英語
    Const LangJP As Integer = 1     '日本語
    ''' <summary>
    ''' Loaded from the ini file in Load. It selects the text language in StrInit and the name
    ''' column in getParaDispStr.
    ''' </summary>
    Dim miLang As Integer = LangJP

#End Region

    ''' <summary>
    ''' Holds the split input list (MONITOR slot) and output list (PARAMETER slot) from
    ''' cPara.getParaList, which initIOpara feeds to the grids.
    ''' </summary>
    Dim msParas(2) As typFBpara       'IEtherから取得した値を設定
    ''' <summary>
    ''' Text of the child node last selected in each tree, such as "(12)  name", or Nothing after a
    ''' root node is chosen. btnSetIO_Click writes it into the grid only when it is not Nothing.
    ''' </summary>
    Dim mSelNodeInput As String = Nothing     '選択中のノード
    Dim mSelNodeOutput As String = Nothing     '選択中のノード

#Region "変数定義"
    ''' <summary>
    ''' Follows the same "(id) name" pattern as the tree nodes, so SetIO_Para turns a cleared row
    ''' into ID 0.
    ''' </summary>
    Private Const PARA_NOTHING As String = "(0) No data"
    Private Const PARA_NOTHING_NAME As String = "No data"
    Private Const STATION_ID_TOP As String = "SOLROREX-"
#End Region

    ''' <summary>
    ''' Loads settings before anything that depends on them. The language must be read before
    ''' StrInit builds the texts, and the design size is captured before the saved size is applied
    ''' so it can serve as the aspect reference. The saved size is clamped to the working area and
    ''' the form is centred; for example, a form 1200 wide on an area 1000 wide becomes 1000 wide at
    ''' x = 0.
    ''' </summary>
    Private Sub frmFieldBus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-----------------------------------
        '初期設定
        '-----------------------------------
        Dim sWidth As String
        Dim sHeight As String
        Dim iMaxWidth As Integer
        Dim iMaxHeight As Integer

        'iniファイル存在確認
        If Not prof.SetFilePath(My.Application.Info.DirectoryPath & INI_FILE_NAME) Then
            Call CommonLib.MsgFatalError(IEtherStr(42))
            End
        End If

        'Ethernetファイル名
        msSaveFile = prof.ReadValue("user", "sIEtherSaveFile")

        miLang = prof.ReadValue("user", "LanguageSetting")          '言語設定

        Call StrInit()

        ' Get the initial dimensions.
        formWidth = Me.Width
        formHeight = Me.Height

        ' Instantiate clsResize.
        _form_resize = New clsResize(Me)

        ' Get the sizes of controls on this form.
        _form_resize._get_initial_size()

        ' clsResize is created and measured before the saved size is applied. The SizeChanged
        ' events raised by setting Width and Height therefore already rescale the controls.
        sWidth = prof.ReadValue("user", "ifrmIEtherWidth")
        sHeight = prof.ReadValue("user", "ifrmIEtherHeight")

        ' Non-numeric or missing values leave the design size in place.
        If IsNumeric(sWidth) Then Me.Width = CInt(sWidth)
        If IsNumeric(sHeight) Then Me.Height = CInt(sHeight)

        iMaxWidth = System.Windows.Forms.SystemInformation.WorkingArea.Width
        iMaxHeight = System.Windows.Forms.SystemInformation.WorkingArea.Height

        If iMaxWidth < Me.Width Then Me.Width = iMaxWidth
        If iMaxHeight < Me.Height Then Me.Height = iMaxHeight

        Me.Location = New System.Drawing.Point(CInt((iMaxWidth - Me.Width) / 2), CInt((iMaxHeight - Me.Height) / 2))

        'frmMain非表示
        frmMain.Visible = False

    End Sub

    ''' <summary>
    ''' Reads every parameter from the unit into cPara.iValue and then refreshes the controls. The
    ''' result starts as FAIL and becomes rcvack only when all reads and Reload_EthernetInfo
    ''' succeed. Each error label shows its own message, closes the progress dialog and re-enables
    ''' the form before leaving.
    ''' </summary>
    Private Function readParaAll() As frmCommu.comResult

        'e-CON値を読込む
        Dim com As frmCommu.comResult
        Dim iLoop As Integer
        Dim mProgress As Integer = 0

        ' DGV非表示
        dgvInput.Visible = False
        dgvOutput.Visible = False

        ' The form stays disabled during the exchange, so no edit can change values while they are
        ' being read.
        Me.Enabled = False
        readParaAll = frmCommu.comResult.FAIL

        'プログレス表示
        gWaitDlg.Initialize(IEtherStr(35), cPara.max)
        gWaitDlg.cmdCancelVisible(False)
        gWaitDlg.Show()

        ' 設定有効/無効を最初に読込む
        If CommHyb.CommGetParaData(197, cPara.iValue(clsIEPara.C_NUM.C09_DM_S)) <> frmCommu.comResult.rcvack Then GoTo Err_Type
        If CommHyb.CommGetParaData(198, cPara.iValue(clsIEPara.C_NUM.C08_ET_E)) <> frmCommu.comResult.rcvack Then GoTo Err_Type

        gWaitDlg.SetProgress(1)

        For iLoop = cPara.min To cPara.max

            ' Indexes marked NOT_USE have no device parameter. They are skipped but still advance
            ' the progress bar.
            If cPara.iNum(iLoop) = clsIEPara.COMM_NUM.NOT_USE Then GoTo Next_Loop
            ' Each value is fetched by its device number from iNum into the matching iValue slot.
            ' A NAK leads to a different message than any other non-ack result.
            com = CommHyb.CommGetParaExtB(cPara.iNum(iLoop), cPara.iValue(iLoop))
            If com = frmCommu.comResult.rcvNAK Then GoTo Err_NAK
            If com <> frmCommu.comResult.rcvack Then GoTo Err_Read

Next_Loop:
            mProgress = mProgress + 1
            gWaitDlg.SetProgress(mProgress)

        Next iLoop

        ' Firmware, MAC, device name and the protocol list come last. The protocol combo must be
        ' filled here before setValue2Ctrl selects an entry in it.
        com = Reload_EthernetInfo()
        If com = frmCommu.comResult.rcvNAK Then GoTo Err_NAK
        If com <> frmCommu.comResult.rcvack Then GoTo Err_Read

        Call setValue2Ctrl()
        readParaAll = frmCommu.comResult.rcvack
        gWaitDlg.CloseEx()
        ' DGV表示
        dgvInput.Visible = True
        dgvOutput.Visible = True
        Me.Enabled = True
        Me.Activate()
        Exit Function

Err_Read:
        '読込みエラー
        Call CommonLib.MsgInfomation(IEtherStr(31))
        gWaitDlg.CloseEx()
        ' DGV表示
        dgvInput.Visible = True
        dgvOutput.Visible = True
        Me.Enabled = True
        Me.Activate()
        Exit Function

Err_NAK:
        'NAK応答
        Call CommonLib.MsgInfomation(IEtherStr(63))
        gWaitDlg.CloseEx()
        ' DGV表示
        dgvInput.Visible = True
        dgvOutput.Visible = True
        Me.Enabled = True
        Me.Activate()
        Exit Function

Err_Type:
        '機種エラー
        Call CommonLib.MsgInfomation(CommonLib.MakeStr(IEtherStr(29), "Type:" & CommonLib.gsCrRomType & "-" & CommonLib.gsCrRevType, 0))
        gWaitDlg.CloseEx()
        ' DGV表示
        dgvInput.Visible = True
        dgvOutput.Visible = True
        Me.Enabled = True
        Me.Activate()

    End Function
    ''' <summary>
    ''' Sends one value to the device parameter number iAryIndex. btnParaSet_Click passes iNum
    ''' values here, not C_NUM indexes.
    ''' </summary>
    Private Function writePara(ByVal iAryIndex As Integer, ByVal iValue As Integer) As frmCommu.comResult
        '-----------------------------------
        'e-CONパラメータ書込み
        '-----------------------------------
        writePara = CommHyb.CommSetParaEepExtB(iAryIndex, iValue)

    End Function

    ''' <summary>
    ''' Builds the grid rows from the input and output parameter lists. It must run before
    ''' setCtrlIO, which writes into rows 0 to 15 of both grids.
    ''' </summary>
    Private Sub initIOpara()
        'IO設定データ読込み
        msParas(NODE.MONITOR).sAry = cPara.getParaList(clsIEPara.PARA_NUM.INPUT_DATA).Split(vbCrLf)
        DGVpara_Initialize(dgvInput, "Input", msParas(NODE.MONITOR).sAry)
        msParas(NODE.PARAMETER).sAry = cPara.getParaList(clsIEPara.PARA_NUM.OUTPUT_DATA).Split(vbCrLf)
        DGVpara_Initialize(dgvOutput, "Output", msParas(NODE.PARAMETER).sAry)
    End Sub

    ''' <summary>
    ''' Fills a tree with one root per map section, each root holding one child per map line. It
    ''' returns False and adds nothing when the first four characters of the ROM type are not EY04.
    ''' With bInput the tree gets the Monitor, Parameter and PQ roots; otherwise it gets only
    ''' Parameter and PQ, stored at indexes 0 and 1.
    ''' </summary>
    Private Function initSelectPara(pTreeV As TreeView, bInput As Boolean) As Boolean
        Dim sMaps(NODE.PQ_PARA + 2) As typMAP
        Dim bRt As Boolean

        bRt = True
        pTreeV.ImageList = ImageList1
        sMaps(NODE.MONITOR).sName = IEtherStr(38)
        sMaps(NODE.PARAMETER).sName = IEtherStr(58)
        sMaps(NODE.PQ_PARA).sName = IEtherStr(37)

        ' The unit type selects the map class. mClsMap must be set here because getParaDispStr
        ' depends on it.
        Select Case CommonLib.gsCrRomType.Substring(0, 4)
            Case "EY04"
                mClsMap = mClsMapSutInj
            Case Else
                bRt = False
                Call MsgWarning(CommonLib.MakeStr(IEtherStr(56), CommonLib.gsCrRomType, 0))
                GoTo ElR
        End Select

        ' Each map comes as one text with a line per entry. The tab-separated ID column of each
        ' line becomes a node label in setNodeChild.
        sMaps(NODE.MONITOR).sAry = mClsMap.getMap(clsIEMapSutInj.MAP_NUM.MONITOR).Split(vbCrLf)
        sMaps(NODE.PARAMETER).sAry = mClsMap.getMap(clsIEMapSutInj.MAP_NUM.PARAMETER).Split(vbCrLf)
        sMaps(NODE.PQ_PARA).sAry = mClsMap.getMap(clsIEMapSutInj.MAP_NUM.PQ_PARA).Split(vbCrLf)

        Dim tvRoot_1 As New TreeNode(sMaps(NODE.MONITOR).sName)
        Dim tvRoot_2 As New TreeNode(sMaps(NODE.PARAMETER).sName)
        Dim tvRoot_3 As New TreeNode(sMaps(NODE.PQ_PARA).sName)

        Dim tvRoot() As TreeNode
        Dim iLoop As Integer
        If bInput Then
            ReDim tvRoot(NODE.PQ_PARA)

            'tvRootに子ノードのセット
            tvRoot(NODE.MONITOR) = tvRoot_1
            Call setNodeChild(tvRoot(NODE.MONITOR), sMaps(NODE.MONITOR))
            tvRoot(NODE.PARAMETER) = tvRoot_2
            Call setNodeChild(tvRoot(NODE.PARAMETER), sMaps(NODE.PARAMETER))
            tvRoot(NODE.PQ_PARA) = tvRoot_3
            Call setNodeChild(tvRoot(NODE.PQ_PARA), sMaps(NODE.PQ_PARA))
        Else
            ' The output tree has no Monitor root, so its array holds two entries and every NODE
            ' index is shifted down by one.
            ReDim tvRoot(NODE.PQ_PARA - 1)

            tvRoot(NODE.PARAMETER - 1) = tvRoot_2
            Call setNodeChild(tvRoot(NODE.PARAMETER - 1), sMaps(NODE.PARAMETER))
            tvRoot(NODE.PQ_PARA - 1) = tvRoot_3
            Call setNodeChild(tvRoot(NODE.PQ_PARA - 1), sMaps(NODE.PQ_PARA))

        End If

        For iLoop = 0 To tvRoot.GetUpperBound(0)
            pTreeV.Nodes.Add(tvRoot(iLoop))
        Next iLoop

    ElR:
        initSelectPara = bRt

    End Function
    ''' <summary>
    ''' Adds one child per map line, labelled through getParaDispStr, so each node reads "(id)
    ''' name" in the current language. If the map text ends with a line break, splitting it gives
    ''' one extra empty element: 16 entries give an upper bound of 16, and the loop stops at 15.
    ''' </summary>
    Sub setNodeChild(ByRef rootNode As TreeNode, sMaps As typMAP)

        rootNode.ImageIndex = IMGL_FOLDER_CLOSE
        rootNode.SelectedImageIndex = IMGL_FOLDER_OPEN

        Dim i As Integer
        Dim strWork As String
        Dim sAryWork() As String
        Dim childNode As TreeNode

        For i = 0 To sMaps.sAry.GetUpperBound(0) - 1  'LF分の1行加算されるため、-1
            sAryWork = sMaps.sAry(i).Split(vbTab)

            ' The ID column text is converted to the Integer parameter of getParaDispStr.
            strWork = getParaDispStr(sAryWork(clsIEMapSutInj.DATA_NUM.ID))
            childNode = New TreeNode(strWork)
            childNode.SelectedImageIndex = IMGL_SELECTED
            childNode.ImageIndex = IMGL_SET
            rootNode.Nodes.Add(childNode) 'ノードの追加

        Next

    End Sub
    ''' <summary>
    ''' Builds the label "(id)  name" with two spaces, taking the name column for the current
    ''' language. An ID unknown to the map still yields "(id)  No data". A language value other than
    ''' LangJP or LangEN leaves the result as Nothing. Example: ID 12 gives "(12)  " followed by its
    ''' name.
    ''' </summary>
    Public Function getParaDispStr(ByVal iNum As Integer) As String
        Dim dtlStrs() As String = mClsMap.getStrs(iNum)
        If IsNothing(dtlStrs) Then
            getParaDispStr = "(" & iNum & ")  " & PARA_NOTHING_NAME
        Else
            Select Case miLang
                Case LangJP
                    getParaDispStr = "(" & dtlStrs(clsIEMapSutInj.DATA_NUM.ID) & ")  " & dtlStrs(clsIEMapSutInj.DATA_NUM.NameJp)
                Case LangEN
                    getParaDispStr = "(" & dtlStrs(clsIEMapSutInj.DATA_NUM.ID) & ")  " & dtlStrs(clsIEMapSutInj.DATA_NUM.NameEN)
            End Select
        End If
    End Function

#Region "I/Oイメージ設定ボタン&データグリッドビュー"
    Private Sub dgvInput_Click(sender As Object, e As System.EventArgs) Handles dgvInput.Click
        '-----------------------------------
        'Inputタブをクリックすると行選択
        '-----------------------------------
        Call dgvIO_Click(sender, e, dgvInput)
    End Sub

    ''' <summary>
    ''' Writes the selected tree node into the checked row of the input grid.
    ''' </summary>
    Private Sub btnSetInput_Click(sender As Object, e As System.EventArgs) Handles btnSetInput.Click
        '-----------------------------------
        'Inputタブのボタン押下で行選択
        '-----------------------------------
        Call btnSetIO_Click(dgvInput, mSelNodeInput, sender, e)

    End Sub
    Private Sub treeInput_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles treeInput.AfterSelect
        '-----------------------------------
        'ツリービューがクリックされたときの処理
        '-----------------------------------
        Call TreeView_AfterSelect(sender, e, mSelNodeInput)
    End Sub

    ''' <summary>
    ''' Clears only the grid's current row by writing the No data entry, which is later saved and
    ''' sent as ID 0.
    ''' </summary>
    Private Sub btnDeleteInput_Click(sender As System.Object, e As System.EventArgs) Handles btnDeleteInput.Click
        '-----------------------------------
        '選択されているセルに対してボタン押下時処理
        '-----------------------------------
        Call btnSetIO_Str(PARA_NOTHING, dgvInput)

    End Sub

    ''' <summary>
    ''' Reads the unit after the user confirms. On the first run it builds both trees and the grids;
    ''' a non-EY04 unit stops here with mbInit still False, so the next attempt tries again. The ROM
    ''' type is recorded and the editing groups and write button are enabled only after a successful
    ''' readParaAll.
    ''' </summary>
    Private Sub btnReLoad_Click(sender As Object, e As System.EventArgs) Handles btnReLoad.Click
        Dim Ans As Integer

        '-----------------------------------
        '読込みボタンクリック
        '-----------------------------------
        '読込実行は確認する
        Ans = CommonLib.MsgQuestion(IEtherStr(34))
        If Ans = vbYes Then
            ' Nothing is read unless the unit query answers with an ack.
            If CommHyb.getUnitInfo <> frmCommu.comResult.rcvack Then
                Exit Sub
            End If

            If Not mbInit Then
                If Not initSelectPara(treeInput, True) Then Exit Sub
                If Not initSelectPara(treeOutput, False) Then Exit Sub
                Call initIOpara()
                mbInit = True
            End If

            'e-CONから読込む
            If readParaAll() <> frmCommu.comResult.rcvack Then Exit Sub

            ' Recorded only after a full read, so btnParaSet_Click can refuse to write to a unit
            ' of another type.
            msReadRom = CommonLib.gsCrRomType

            Call setCtrlIO(dgvInput, clsIEPara.C_NUM.C29_CI01)
            Call setCtrlIO(dgvOutput, clsIEPara.C_NUM.C45_CO01)

            ' DGV非表示
            dgvInput.Visible = False
            dgvOutput.Visible = False

            '各グループ有効化
            grpIPaddress.Enabled = True
            grpCommandSelect.Enabled = True
            grpBasicConfig.Enabled = True
            btnParaSet.Enabled = True
            GrpInput.Enabled = True
            GrpOutput.Enabled = True
            grpFile.Enabled = True
            grpEternetEnb.Enabled = True

            Call FormFlexible()

            ' DGV表示
            dgvInput.Visible = True
            dgvOutput.Visible = True

        End If

    End Sub

    Private Sub dgvOutput_Click(sender As Object, e As System.EventArgs) Handles dgvOutput.Click
        '-----------------------------------
        'Outputタブをクリックすると行選択
        '-----------------------------------
        Call dgvIO_Click(sender, e, dgvOutput)
    End Sub
    Private Sub btnSetOutput_Click(sender As Object, e As System.EventArgs) Handles btnSetOutput.Click
        '-----------------------------------
        'Outputタブのボタン押下で行選択
        '-----------------------------------
        Call btnSetIO_Click(dgvOutput, mSelNodeOutput, sender, e)
    End Sub
    Private Sub treeOutput_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles treeOutput.AfterSelect
        '-----------------------------------
        'ツリービューがクリックされたときの処理
        '-----------------------------------
        Call TreeView_AfterSelect(sender, e, mSelNodeOutput)
    End Sub
    Private Sub btnDeleteOutput_Click(sender As System.Object, e As System.EventArgs) Handles btnDeleteOutput.Click
        '-----------------------------------
        '選択されているセルに対してボタン押下時処理
        '-----------------------------------
        Call btnSetIO_Str(PARA_NOTHING, dgvOutput)

    End Sub

    ''' <summary>
    ''' Marks the whole row of the current cell as selected.
    ''' </summary>
    Private Sub dgvIO_Click(sender As Object, e As System.EventArgs, dgv As DataGridView)
        '-----------------------------------
        'クリックしたセルの行を選択
        '-----------------------------------
        With dgv
            dgv.Rows(.CurrentCell.RowIndex).Selected = True
        End With
    End Sub
    ''' <summary>
    ''' The target row is the one whose column 1 box is checked, which need not be the current row.
    ''' getDgvCheckIndex returns 0 when no box is checked. Nothing happens while sSelNode is
    ''' Nothing, which is the case after a root node was picked.
    ''' </summary>
    Private Sub btnSetIO_Click(dgv As DataGridView, sSelNode As String, sender As Object, e As System.EventArgs)
        '-----------------------------------
        'データグリッドビュー更新
        '-----------------------------------
        Dim iCrRow As Integer = getDgvCheckIndex(dgv, 1)

        If Not IsNothing(sSelNode) Then
            'コマンド入力先
            dgv(3, iCrRow).Value = sSelNode

            ' The checked row is the target, also when the arrow keys have moved the current row.
            dgv.CurrentCell = dgv(3, iCrRow)
            ' With the current cell moved to the checked row, btnSetIO_Str writes the same text to
            ' that row.
            Call btnSetIO_Str(sSelNode, dgv)
        End If

    End Sub

    ''' <summary>
    ''' Extracts the numeric ID from a label of the form "(id)  name". It takes the text before the
    ''' first ')', removes '(' and line feeds, and converts the rest to the Integer result. Example:
    ''' "(12)  name" gives 12 and PARA_NOTHING gives 0. Nothing returns 0, the Integer default.
    ''' </summary>
    Private Function SetIO_Para(sSelNode As String) As Integer
        'データグリッドビュー更新
        If Not IsNothing(sSelNode) Then
            Dim sSplit() As String = sSelNode.Split(")")
            Dim sNewStr As String = sSplit(0).Replace("(", "")
            sNewStr = sNewStr.Replace(vbLf, "")
            SetIO_Para = sNewStr
        End If
    End Function
    ''' <summary>
    ''' Writes into column 3 of the current row. The Nothing check lets callers pass a selection
    ''' that is not set.
    ''' </summary>
    Private Sub btnSetIO_Str(sStr As String, dgv As DataGridView)
        'データグリッドビュー更新
        If Not IsNothing(sStr) Then
            'コマンド入力先
            dgv(3, dgv.CurrentCell.RowIndex).Value = sStr
        End If

    End Sub

    ''' <summary>
    ''' sStr is ByRef, so the caller's mSelNodeInput or mSelNodeOutput field is updated directly.
    ''' </summary>
    Private Sub TreeView_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs, ByRef sStr As String)
        'treeViewでノードを選択時にイベント発生し、選択ノードの文字列を保持する
        If IsNothing(e.Node.Parent) Then
            sStr = Nothing
        Else
            sStr = e.Node.Text
        End If
    End Sub

    ''' <summary>
    ''' Sizes and styles the grid and fills one row per list line: column 0 gets the row number,
    ''' column 2 the first tab field and column 3 the third. RowCount is the split's upper bound, so
    ''' 16 lines ending in a line break give 17 elements and 16 rows. Row 0 starts checked, so
    ''' btnSetIO_Click has a target from the start.
    ''' </summary>
    Public Sub DGVpara_Initialize(ByRef grid As DataGridView, sTitleIndex As String, sParas() As String)
        'データグリッドビューにTXTから読込んだデータを配置する
        Dim colNo As Short
        Dim sSplit() As String
        Dim sData As String

        With grid
            'データグリッドビューに値設定
            .RowCount = sParas.GetUpperBound(0)
            'データグリッドビューの形を決める
            .Columns(0).Width = 30
            .Columns(1).Width = 20
            .Columns(2).Width = 60
            .Columns(3).Width = 250
            '各テキストボックス書式設定
            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Wheat
            .CellBorderStyle = DataGridViewCellBorderStyle.None
            .RowHeadersVisible = False
            ' 列の並べ替えを無効化
            For colNo = 0 To .ColumnCount - 1
                .Columns.Item(colNo).SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns.Item(2).DefaultCellStyle.BackColor = Color.White
            Next

            .AllowUserToResizeRows = False
            .AllowUserToResizeColumns = False

            'データグリッドビューの一行目の列情報の設定
            grid.Columns(0).HeaderText = "No."                      '列Aのヘッダテキストを「No.」に設定する
            grid.Columns(1).HeaderText = ""                            '列Bのヘッダテキストは空欄

            grid.Columns(2).HeaderText = IEtherStr(27)
            grid.Columns(3).HeaderText = IEtherStr(28)

            .BackgroundColor = Color.White

            .DefaultCellStyle.SelectionBackColor = Color.White
            .DefaultCellStyle.SelectionForeColor = Color.Black

            'データグリッドビューのデータ行読込・処理
            For icnt As Short = 0 To sParas.GetUpperBound(0) - 1
                sData = sParas(icnt)
                sSplit = sData.Split(vbTab)

                grid.Item(0, icnt).Value = icnt.ToString            'No. 表示
                grid.Item(2, icnt).Value = sSplit(0)        'パラメータ名表示
                grid.Item(3, icnt).Value = sSplit(2)        'パラメータ値表示

                ' 列の全てのセル書式をデフォルトに設定
                grid.Item(0, icnt).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                grid.Item(2, icnt).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                grid.Item(3, icnt).Style.Alignment = DataGridViewContentAlignment.MiddleLeft

            Next icnt

            ' 行選択されたことにする
            .Rows.Item(0).Selected = True
            grid.Item(1, 0).Value = True

        End With

    End Sub

#End Region

#Region "IPアドレスの調整"

    ' バイト配列 を １アドレス 文字列 に変換
    Private Function octet2Str(ByVal iAry() As Integer, iTop As Integer) As String
        ' Joins four consecutive values starting at iTop with the spaced separator; 255, 255, 255,
        ' 0 gives "255 . 255 . 255 . 0". iTop is a C_NUM index such as C13_IP01.
        octet2Str = iAry(iTop + 0) & OCT_SEPA_DISP &
        iAry(iTop + 1) & OCT_SEPA_DISP &
        iAry(iTop + 2) & OCT_SEPA_DISP &
        iAry(iTop + 3)
    End Function

    ' 検索対象の文字列が何個含まれてるか調べる
    Public Shared Function CountStr(s As String, c As String) As Integer
        Return CInt((s.Length - s.Replace(c, "").Length) / c.Length)
    End Function


    ' 入力値がIPアドレス形式でない場合、前回値に戻す
    Private Function CheckOctet(ByRef pTxtBox As TextBox, ByRef pStrBack As String) As Boolean
        ' Accepts text with exactly three dots whose four trimmed parts are numeric, at most three
        ' characters long and between 0 and 255. Accepted text becomes the new backup in pStrBack.
        ' Any other text is replaced by the backup and the function returns False. Example: "255 .
        ' 255 . 0 . 0" passes, while "255 . 256 . 0 . 0" is rolled back.
        Dim sArySplit() As String, i As Integer
        Dim iDisp(OCTET_TOTAL) As Integer

        CheckOctet = False

        If CountStr(pTxtBox.Text, OCT_SEPA) = OCTET_TOTAL Then
            sArySplit = pTxtBox.Text.Split(OCT_SEPA)

            For i = OCTET1 To OCTET4
                'スペースをTrim処理
                sArySplit(i) = sArySplit(i).Trim

                ' The length test rejects parts of four or more digits before they are converted.
                If 3 < sArySplit(i).Length Or Not IsNumeric(sArySplit(i)) Then
                    pTxtBox.Text = pStrBack
                    Exit Function
                Else
                    'ドットで区切られた1octet
                    iDisp(i) = sArySplit(i)
                    If 0 <= iDisp(i) And iDisp(i) <= 255 Then
                        '入力値はOK
                    Else
                        pTxtBox.Text = pStrBack
                        Exit Function
                    End If
                End If

            Next i

        Else
            pTxtBox.Text = pStrBack
            Exit Function
        End If

        pStrBack = pTxtBox.Text
        CheckOctet = True


    End Function

    ''' <summary>
    ''' Splits the subnet box on dots without checking it again, relying on CheckOctet having kept
    ''' the text in four-octet form. Only contiguous masks pass, through CheckOctetContinue.
    ''' </summary>
    Private Function CheckSubnetMask() As Boolean
        Dim sArySplit() As String, i As Integer
        Dim iDisp(OCTET_TOTAL) As Integer

        CheckSubnetMask = False

        sArySplit = txtAddrSubnet.Text.Split(OCT_SEPA)

        For i = OCTET1 To OCTET4
            'スペースをTrim
            sArySplit(i) = sArySplit(i).Trim
            iDisp(i) = sArySplit(i)
        Next i

        If CheckOctetContinue(iDisp(OCTET1), iDisp(OCTET2), iDisp(OCTET3), iDisp(OCTET4)) Then
            CheckSubnetMask = True
        Else
            Exit Function
        End If

    End Function
    Private Function CheckOctetContinue(i1 As Integer, i2 As Integer, i3 As Integer, i4 As Integer) As Boolean
        Dim bi As Integer
        Dim bi_work As Integer
        Dim ib As Integer

        '全て0(0.0.0.0)なら検証不要
        bi = (i1 << 24) Or (i2 << 16) Or (i3 << 8) Or i4
        If i1 = 0 And i2 = 0 And i3 = 0 And i4 = 0 Then
            CheckOctetContinue = True
            Exit Function
        End If

        '上位ビットから順に1を立てて一致するか調べる
        For ib = 31 To 0 Step -1
            ' 1 << 31 is the Integer minimum. Each later addition adds a bit that is still clear,
            ' so bi_work changes only its bit pattern and never overflows.
            bi_work = bi_work + (1 << ib) 'ibビットを1にする（bi_work保持）
            If bi = bi_work Then
                CheckOctetContinue = True        '一致した場合、trueで返却し終了
                Exit Function
            End If

        Next

        CheckOctetContinue = False

    End Function

    ''' <summary>
    ''' Parses a displayed address into four Integers written into iAry from iAryTop. ByVal passes
    ''' the array reference, so the caller's array, such as cPara.iValue, is changed. Any conversion
    ''' or index error jumps to Err_Event, shows a message naming sTitle and returns False; octets
    ''' converted before the error have already been written.
    ''' </summary>
    Private Function Str2Octet(ByVal sStr As String, ByVal iAry() As Integer, ByVal iAryTop As Integer, sTitle As String) As Boolean
        'Ipアドレス設定決定時のCheck処理
        'アドレス文字列からバイト配列へ変換した格納
        Const ThisSub As String = "Str2Octet"
        On Error GoTo Err_Event
        Dim iLoop As Integer
        Dim sOct() As String
        Dim sWork As String

        'ドットを「@」に変換
        sWork = sStr.Replace(OCT_SEPA, "@")
        'スペースはあってもなくても良いのでスペースを削除
        sWork = sWork.Trim
        'シンボルでバイト配列分割
        sOct = sWork.Split("@")

        For iLoop = OCTET1 To OCTET4
            'バイト配列へデータ追加
            iAry(iAryTop + iLoop) = sOct(iLoop)
        Next iLoop

        Str2Octet = True
        Exit Function

Err_Event:
        Call CommonLib.MsgInfomation(CommonLib.MakeStr(IEtherStr(33), sTitle, 0))

        Str2Octet = False

    End Function

#End Region

    ' 入力chk ... IP Address
    Private Sub txtAddrIP_TextChanged(sender As Object, e As EventArgs) Handles txtAddrIP.TextChanged
        ' Checks the text on every change. An invalid edit is rolled back to the last accepted
        ' text kept in msPrevIP.
        Call CheckOctet(txtAddrIP, msPrevIP)
    End Sub
    Dim msPrevIP As String

    ' 入力chk ... Subnet Mask
    Private Sub txtAddrSubnet_TextChanged(sender As Object, e As EventArgs) Handles txtAddrSubnet.TextChanged
        Call CheckOctet(txtAddrSubnet, msPrevSubnet)
    End Sub
    Dim msPrevSubnet As String

    ' 入力chk ... Default Gateway
    Private Sub txtAddrGateway_TextChanged(sender As Object, e As EventArgs) Handles txtAddrGateway.TextChanged
        Call CheckOctet(txtAddrGateway, msPrevGateway)
    End Sub
    Dim msPrevGateway As String
#Region "IPパラメータ関係"
    ''' <summary>
    ''' デジタル入力のbit情報をFAの並びに変換する（dip-sw I/Fと逆）
    ''' </summary>
    ''' <returns>bit情報を返す</returns>
    ''' <remarks></remarks>
    Private Function getDM_S() As Integer
        ' Packs the three Comm radio buttons into bits: Value = 1, DI0 = 2, DI1to7 = 4. Example:
        ' Value and DI1to7 set to communication give 5, and all set to hardware give 0.
        ' setCtrlCommand unpacks the same layout.
        getDM_S = 0
        '(特機)4bit目
        If rdoDI1to7_Comm.Checked = True Then getDM_S = getDM_S + 4
        '3bit目
        If rdoDI0_Comm.Checked = True Then getDM_S = getDM_S + 2
        '2bit目
        If rdoValue_Comm.Checked = True Then getDM_S = getDM_S + 1

    End Function
    ''' <summary>
    '''e-CONから読込んだデータをコントロールに反映
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setValue2Ctrl()
        ' Pushes cPara.iValue into every control; readParaAll and btnFileRead_Click both end here.
        ' setCtrlProtocol needs the protocol combo to be filled already.
        Call setCtrlProtocol()
        Call setCtrlIP()
        Call setCtrlIO(dgvInput, clsIEPara.C_NUM.C29_CI01)
        Call setCtrlIO(dgvOutput, clsIEPara.C_NUM.C45_CO01)
        Call setCtrlCommand(cPara.iValue(clsIEPara.C_NUM.C09_DM_S))
        If cPara.iValue(clsIEPara.C_NUM.C08_ET_E) = 1 Then
            chkEternetEnb.Checked = True
        Else
            chkEternetEnb.Checked = False

        End If

    End Sub

    ''' <summary>
    '''Protocol
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setCtrlProtocol()
        ' Selects the combo item whose first character equals the stored protocol code, or the
        ' first item when the code is not listed. Example: code 2 selects "2:ModbusTCP" only if
        ' the unit's mask added that entry. Only one-digit codes can match.
        Dim i As Integer
        Dim s As String = cPara.iValue(clsIEPara.C_NUM.C10_CTYE).ToString
        For i = 0 To cmbSelProtocol.Items.Count - 1
            If cmbSelProtocol.Items.Item(i).Substring(0, 1) = s Then
                cmbSelProtocol.SelectedIndex = i
                GoTo Set_SlaveID
            End If
        Next i
        cmbSelProtocol.SelectedIndex = 0
Set_SlaveID:
        udcVal.Value = cPara.iValue(clsIEPara.C_NUM.C12_ECID)
    End Sub
    ''' <summary>
    '''IPアドレス
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setCtrlIP()
        ' Each address occupies four consecutive iValue slots starting at its C_NUM index.
        txtAddrIP.Text = octet2Str(cPara.iValue, clsIEPara.C_NUM.C13_IP01)
        txtAddrSubnet.Text = octet2Str(cPara.iValue, clsIEPara.C_NUM.C17_SNM1)
        txtAddrGateway.Text = octet2Str(cPara.iValue, clsIEPara.C_NUM.C21_DGW1)
        If cPara.iValue(clsIEPara.C_NUM.C11_IP_S) = 1 Then
            chkDHCP.Checked = True
        Else
            chkDHCP.Checked = False
        End If

    End Sub
    ''' <summary>
    '''コマンド入力先
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setCtrlCommand(ByVal iDM_S As Integer)
        'DM_S(dip-SW)入力元選択
        Dim bitS1, bitS2, bitS3 As Integer
        ' Any nonzero masked value counts as True in the tests below. A value of 5 therefore
        ' selects communication for Value and DI1to7 and hardware for DI0.
        bitS1 = iDM_S And &H1
        bitS2 = iDM_S And &H2
        bitS3 = iDM_S And &H4

        If bitS1 Then
            rdoValue_Comm.Checked = True
        Else
            rdoValue_HW.Checked = True
        End If
        If bitS2 Then
            rdoDI0_Comm.Checked = True
        Else
            rdoDI0_HW.Checked = True
        End If
        If bitS3 Then
            rdoDI1to7_Comm.Checked = True
        Else
            rdoDI1to7_HW.Checked = True
        End If
    End Sub
    ''' <summary>
    '''IO設定
    ''' </summary>
    ''' <param name="dgv"></param>
    ''' <param name="iAryTop"></param>
    ''' <remarks></remarks>
    Private Sub setCtrlIO(dgv As DataGridView, iAryTop As Integer)
        ' Shows the 16 consecutive IDs starting at iAryTop as labels in column 3, rows 0 to 15. An
        ' ID without a map entry appears as "(id)  No data".
        Dim cIO As New clsIEMapSutInj
        Dim sNode As String
        Dim iIO As Integer
        Dim iCnt As Integer

        For iCnt = 0 To 15
            iIO = cPara.iValue(iCnt + iAryTop)
            sNode = getParaDispStr(iIO)
            dgv.Item(3, iCnt).Value = sNode
        Next iCnt

    End Sub

    ''' <summary>
    '''ファームバージョン、MACアドレス、デバイス名、サポートプロトコル一覧の読込み
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Reload_EthernetInfo() As frmCommu.comResult

        ' Firmware version
        Reload_EthernetInfo = CommHyb.CommGetEthernetInfo(1, txtFirmwareVer.Text)
        ' Reads device information by code into the text boxes and the combo: 1 is the firmware, 0
        ' the MAC, 2 the device name and 3 the protocol mask. After the first read succeeds the
        ' result is reset to FAIL, so any later exit reports FAIL and rcvack is returned only at
        ' the end. The result of SetCmbSelProtocol is not checked, so a failed mask read still
        ' ends in rcvack with only the default protocol listed.
        If Reload_EthernetInfo <> frmCommu.comResult.rcvack Then Exit Function
        Reload_EthernetInfo = frmCommu.comResult.FAIL

        ' MacAddress の読込み
        If CommHyb.CommGetEthernetInfo(0, txtAddrMac.Text) <> frmCommu.comResult.rcvack Then Exit Function
        ' Formats the MAC text with a hyphen after every two characters.
        txtAddrMac.Text = DispMacAddr(txtAddrMac.Text)

        ' Device name の読込み
        If CommHyb.CommGetEthernetInfo(2, txtDeviceName.Text) <> frmCommu.comResult.rcvack Then Exit Function

        'Support protocol一覧 の セット
        SetCmbSelProtocol()

        Return frmCommu.comResult.rcvack

    End Function
    Private Function SetCmbSelProtocol() As frmCommu.comResult
        Dim iStartCntr As Integer
        Dim sProtocolMask As String = Nothing

        ' Rebuilds the combo from a hex mask in which bit i enables mProtocols(i). Mask "5" is
        ' binary 0101 and lists EtherNet/IP and ModbusTCP; "F" lists all four. If the mask cannot
        ' be read, only EtherNet/IP is offered and FAIL is returned.
        SetCmbSelProtocol = frmCommu.comResult.FAIL

        ' サポートプロトコル一覧(16進文字列)の読込み
        If CommHyb.CommGetEthernetInfo(3, sProtocolMask) <> frmCommu.comResult.rcvack Then
            cmbSelProtocol.Items.Clear()
            cmbSelProtocol.Items.Add(mProtocols(0))	' default:EtherNet/ip
            Exit Function
        End If
        SetCmbSelProtocol = frmCommu.comResult.rcvack

        Dim iVal As Integer = CInt("&H" & sProtocolMask)

        cmbSelProtocol.Items.Clear()
        For iStartCntr = 0 To mProtocols.Length - 1
            Dim iPowerValue As Integer = CInt(2 ^ iStartCntr)
            If (iVal And iPowerValue) <> 0 Then
                cmbSelProtocol.Items.Add(mProtocols(iStartCntr))
            End If
        Next
    End Function

    ''' <summary>
    '''MACアドレスの表示調整
    ''' </summary>
    ''' <param name="sMac"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function DispMacAddr(ByVal sMac As String) As String
        ' Inserts the hyphens from the right, so the earlier positions do not shift:
        ' "abcdefghijkl" becomes "ab-cd-ef-gh-ij-kl". The text must be at least 10 characters
        ' long.
        sMac = sMac.Insert(10, "-")
        sMac = sMac.Insert(8, "-")
        sMac = sMac.Insert(6, "-")
        sMac = sMac.Insert(4, "-")
        sMac = sMac.Insert(2, "-")
        Return sMac
    End Function
#End Region

    ''' <summary>
    ''' Writes the form's settings to the unit, in a set order. The subnet check, the unit query and
    ''' the ROM comparison with msReadRom all come before any change to cPara. The controls are then
    ''' copied into cPara.iValue, the two switch parameters 197 and 198 are written first, and
    ''' finally every used index is sent through writePara.
    ''' </summary>
    Private Sub btnParaSet_Click(sender As Object, e As EventArgs) Handles btnParaSet.Click
        Dim iCnt As Integer
        Dim iCntProgress As Integer = 0
        Dim com As frmCommu.comResult
        Dim errMsg As String

        '-----------------------------------
        'e-CONへ書込み
        '-----------------------------------
        '書込み実行は確認する
        errMsg = CommonLib.MakeStr(IEtherStr(43), lblInput.Text, 0)
        If CommonLib.MsgQuestion(errMsg) = vbNo Then Exit Sub

        If Not CheckSubnetMask() Then
            Call CommonLib.MsgInfomation(IEtherStr(59))
            Exit Sub
        End If

        Me.Enabled = False

        If CommHyb.getUnitInfo <> frmCommu.comResult.rcvack Then GoTo Err_Write

        '操作対象装置のRom番号チェック: EY04
        If CommonLib.gsCrRomType.Substring(0, 4) <> msReadRom.Substring(0, 4) Then
            Call CommonLib.MsgConfirm(IEtherStr(52))
            GoTo Err_Cancel
        End If

        'EtherNet-IP有効
        If chkEternetEnb.Checked Then
            cPara.iValue(clsIEPara.C_NUM.C08_ET_E) = 1
        Else
            cPara.iValue(clsIEPara.C_NUM.C08_ET_E) = 0
        End If

        ' コマンド入力元
        cPara.iValue(clsIEPara.C_NUM.C09_DM_S) = getDM_S()

        'プロトコル
        cPara.iValue(clsIEPara.C_NUM.C10_CTYE) = cmbSelProtocol.Text.Substring(0, 1)

        'Slave ID
        cPara.iValue(clsIEPara.C_NUM.C12_ECID) = udcVal.Value

        'DHCP
        If chkDHCP.Checked Then
            cPara.iValue(clsIEPara.C_NUM.C11_IP_S) = 1
        Else
            cPara.iValue(clsIEPara.C_NUM.C11_IP_S) = 0
        End If

        'Ipアドレス
        '設定値チェック
        '※txtbox(結果 文字列)からバイト列に変換してcPara.iValueに格納
        If Not Str2Octet(txtAddrIP.Text, cPara.iValue, clsIEPara.C_NUM.C13_IP01, lblIPaddress.Text) Then GoTo Err_Cancel
        If Not Str2Octet(txtAddrSubnet.Text, cPara.iValue, clsIEPara.C_NUM.C17_SNM1, lblSubnetMask.Text) Then GoTo Err_Cancel
        If Not Str2Octet(txtAddrGateway.Text, cPara.iValue, clsIEPara.C_NUM.C21_DGW1, lblDefaultGateway.Text) Then GoTo Err_Cancel

        'IO設定
        For iCnt = 0 To 15
            ' SetIO_Para reduces each grid label to its ID; cleared rows become 0.
            cPara.iValue(clsIEPara.C_NUM.C29_CI01 + iCnt) = SetIO_Para(dgvInput(3, iCnt).Value)
            cPara.iValue(clsIEPara.C_NUM.C45_CO01 + iCnt) = SetIO_Para(dgvOutput(3, iCnt).Value)
        Next iCnt

        'プログレス表示
        gWaitDlg.Initialize(IEtherStr(26), cPara.max)

        gWaitDlg.cmdCancelVisible(False)
        gWaitDlg.Show()

        '設定有効/無効を最初に書込む
        If CommHyb.CommSetParaEEPforEthernet(197, cPara.iValue(clsIEPara.C_NUM.C09_DM_S)) <> frmCommu.comResult.rcvack Then GoTo Err_Write
        If CommHyb.CommSetParaEEPforEthernet(198, cPara.iValue(clsIEPara.C_NUM.C08_ET_E)) <> frmCommu.comResult.rcvack Then GoTo Err_Write

        gWaitDlg.SetProgress(1)

        For iCnt = cPara.min To cPara.max
            ' The index range and the NOT_USE skip match readParaAll, so reads and writes cover
            ' the same parameters.
            If cPara.iNum(iCnt) = clsIEPara.COMM_NUM.NOT_USE Then GoTo Next_Loop

            com = writePara(cPara.iNum(iCnt), cPara.iValue(iCnt))
            If com = frmCommu.comResult.rcvNAK Then GoTo Err_NAK
            If com <> frmCommu.comResult.rcvack Then GoTo Err_Write
Next_Loop:
            iCntProgress = iCntProgress + 1
            gWaitDlg.SetProgress(iCntProgress)
        Next

        gWaitDlg.CloseEx()

        Call MsgInfomation(IEtherStr(55))
        Me.Enabled = True
        Call Me.Activate()
        Exit Sub

Err_Cancel:
        gWaitDlg.CloseEx()
        Me.Enabled = True
        Call Me.Activate()
        Exit Sub

Err_NAK:
        'NAK応答
        gWaitDlg.CloseEx()
        ' The message names the failing C_NUM index and its value, for example "C30:5".
        errMsg = CommonLib.MakeStr(IEtherStr(53), "C" & iCnt & ":" & cPara.iValue(iCnt), 0)
        Call CommonLib.MsgWarning(errMsg)
        Me.Enabled = True
        Call Me.Activate()
        Exit Sub

Err_Write:
        '書込みエラー
        gWaitDlg.CloseEx()
        Call MsgInfomation(IEtherStr(30))
        Me.Enabled = True
        Call Me.Activate()

    End Sub

    Private Sub dgvInput_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvInput.CellMouseClick

        '-----------------------------------
        '選択セルDgvのチェックボックスのチェックを外す
        '-----------------------------------
        Call dgvColumnCheckBoxClear(dgvInput, 1, sender, e)
    End Sub

    Private Sub dgvOutput_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvOutput.CellMouseClick

        '-----------------------------------
        '選択セルDgvのチェックボックスのチェックを外す
        '-----------------------------------
        Call dgvColumnCheckBoxClear(dgvOutput, 1, sender, e)

    End Sub

    ''' <summary>
    ''' Keeps at most one box checked in column iCol. Clicks on the header row give RowIndex -1 and
    ''' are ignored. Both callers pass iCol = 1, the same column the toggle below reads.
    ''' </summary>
    Public Sub dgvColumnCheckBoxClear(dgv As DataGridView, iCol As Integer, sender As Object, e As DataGridViewCellMouseEventArgs)
        Dim i As Integer


        If e.RowIndex < 0 Then
            Exit Sub

        Else
            'i行目
            With dgv
                'チェックを全てはずす
                For i = 0 To dgv.Rows.Count - 1
                    'もともとtrueなら解除
                    dgv(iCol, i).Value = False
                Next

                If CBool(dgv.CurrentRow.Cells(1).Value) = True Then
                    '連続クリックで解除
                    dgv.CurrentRow.Cells(1).Value = False
                Else
                    dgv.CurrentRow.Cells(1).Value = True
                End If

            End With


        End If

    End Sub

    ''' <summary>
    ''' チェック状態のインデックス返す（データグリッドビューは行共通のため列を参照）
    ''' </summary>
    ''' <param name="dgv">対象のデータグリッドビュー</param>
    ''' <param name="iCol">対象の列インデックス</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getDgvCheckIndex(dgv As DataGridView, iCol As Integer) As Integer
        ' Scans every row and returns the index of the last row whose cell in iCol is True. With
        ' no checked row the result stays at the Integer default 0, so the first row is used.
        Dim i As Integer
        For i = 0 To dgv.Rows.Count - 1
            'チェックされているセルを見つける
            If dgv(iCol, i).Value = True Then
                getDgvCheckIndex = i
            End If
        Next

    End Function
    ''' <summary>
    ''' After confirmation, resets every row of the input grid to the No data label. The values
    ''' reach the unit only with the next write.
    ''' </summary>
    Private Sub btnAllDeleteInput_Click(sender As Object, e As EventArgs) Handles btnAllDeleteInput.Click
        Dim Ans As Integer
        Dim iRow As Integer

        '-----------------------------------
        '全てクリア
        '-----------------------------------
        Dim errMsg As String = CommonLib.MakeStr(IEtherStr(24), lblInput.Text, 0)
        Ans = CommonLib.MsgQuestion(errMsg)

        If Ans = vbYes Then
            For iRow = 0 To dgvInput.Rows.Count - 1
                dgvInput(3, iRow).Value = PARA_NOTHING
            Next
        End If
    End Sub
    ''' <summary>
    ''' Same reset for the output grid.
    ''' </summary>
    Private Sub btnAllDeleteOutput_Click(sender As Object, e As EventArgs) Handles btnAllDeleteOutput.Click
        Dim Ans As Integer
        Dim iRow As Integer

        '-----------------------------------
        '全てクリア
        '-----------------------------------
        Dim errMsg As String = CommonLib.MakeStr(IEtherStr(24), lblOutput.Text, 0)
        Ans = CommonLib.MsgQuestion(errMsg)
        If Ans = vbYes Then
            For iRow = 0 To dgvOutput.Rows.Count - 1
                dgvOutput(3, iRow).Value = PARA_NOTHING
            Next
        End If
    End Sub
    ''' <summary>
    ''' Fills the IEtherStr message slots 21 to 60 and 63 and the control captions from clsIEStr in
    ''' the language held in miLang. The other slots of IEtherStr stay Nothing. No value is assigned
    ''' to the Short result, so it stays 0.
    ''' </summary>
    Function StrInit() As Short
        Dim cIEStr As New clsIEStr

        IEtherStr(21) = cIEStr.getStr(miLang, "IEtherStr(21)")
        IEtherStr(22) = cIEStr.getStr(miLang, "IEtherStr(22)")
        IEtherStr(23) = cIEStr.getStr(miLang, "IEtherStr(23)")
        IEtherStr(24) = cIEStr.getStr(miLang, "IEtherStr(24)")
        IEtherStr(25) = cIEStr.getStr(miLang, "IEtherStr(25)")
        IEtherStr(26) = cIEStr.getStr(miLang, "IEtherStr(26)")
        IEtherStr(27) = cIEStr.getStr(miLang, "IEtherStr(27)")
        IEtherStr(28) = cIEStr.getStr(miLang, "IEtherStr(28)")
        IEtherStr(29) = cIEStr.getStr(miLang, "IEtherStr(29)")
        IEtherStr(30) = cIEStr.getStr(miLang, "IEtherStr(30)")
        IEtherStr(31) = cIEStr.getStr(miLang, "IEtherStr(31)")
        IEtherStr(32) = cIEStr.getStr(miLang, "IEtherStr(32)")
        IEtherStr(33) = cIEStr.getStr(miLang, "IEtherStr(33)")
        IEtherStr(34) = cIEStr.getStr(miLang, "IEtherStr(34)")
        IEtherStr(35) = cIEStr.getStr(miLang, "IEtherStr(35)")
        IEtherStr(36) = cIEStr.getStr(miLang, "IEtherStr(36)")
        IEtherStr(37) = cIEStr.getStr(miLang, "IEtherStr(37)")
        IEtherStr(38) = cIEStr.getStr(miLang, "IEtherStr(38)")
        IEtherStr(39) = cIEStr.getStr(miLang, "IEtherStr(39)")
        IEtherStr(40) = cIEStr.getStr(miLang, "IEtherStr(40)")
        IEtherStr(41) = cIEStr.getStr(miLang, "IEtherStr(41)")
        IEtherStr(42) = cIEStr.getStr(miLang, "IEtherStr(42)")
        IEtherStr(43) = cIEStr.getStr(miLang, "IEtherStr(43)")
        IEtherStr(44) = cIEStr.getStr(miLang, "IEtherStr(44)")
        IEtherStr(45) = cIEStr.getStr(miLang, "IEtherStr(45)")
        IEtherStr(46) = cIEStr.getStr(miLang, "IEtherStr(46)")
        IEtherStr(47) = cIEStr.getStr(miLang, "IEtherStr(47)")
        IEtherStr(48) = cIEStr.getStr(miLang, "IEtherStr(48)")
        IEtherStr(49) = cIEStr.getStr(miLang, "IEtherStr(49)")
        IEtherStr(50) = cIEStr.getStr(miLang, "IEtherStr(50)")
        IEtherStr(51) = cIEStr.getStr(miLang, "IEtherStr(51)")
        IEtherStr(52) = cIEStr.getStr(miLang, "IEtherStr(52)")
        IEtherStr(53) = cIEStr.getStr(miLang, "IEtherStr(53)")
        IEtherStr(54) = cIEStr.getStr(miLang, "IEtherStr(54)")
        IEtherStr(55) = cIEStr.getStr(miLang, "IEtherStr(55)")
        IEtherStr(56) = cIEStr.getStr(miLang, "IEtherStr(56)")
        IEtherStr(57) = cIEStr.getStr(miLang, "IEtherStr(57)")
        IEtherStr(58) = cIEStr.getStr(miLang, "IEtherStr(58)")
        IEtherStr(59) = cIEStr.getStr(miLang, "IEtherStr(59)")
        IEtherStr(60) = cIEStr.getStr(miLang, "IEtherStr(60)")
        IEtherStr(63) = cIEStr.getStr(miLang, "IEtherStr(63)")

        ' Captions are read by key directly. Keys 10 and 11 serve the hardware and communication
        ' buttons of all three groups.
        lblDHCP.Text = cIEStr.getStr(miLang, "IEtherStr(1)")
        lblIPaddress.Text = cIEStr.getStr(miLang, "IEtherStr(2)")
        lblSubnetMask.Text = cIEStr.getStr(miLang, "IEtherStr(3)")
        lblDefaultGateway.Text = cIEStr.getStr(miLang, "IEtherStr(4)")
        lblMacAddress.Text = cIEStr.getStr(miLang, "IEtherStr(5)")
        grpCommandSelect.Text = cIEStr.getStr(miLang, "IEtherStr(6)")
        grpDIFunction.Text = cIEStr.getStr(miLang, "IEtherStr(7)")
        grpRunStop.Text = cIEStr.getStr(miLang, "IEtherStr(8)")
        grpValue.Text = cIEStr.getStr(miLang, "IEtherStr(9)")
        rdoDI1to7_HW.Text = cIEStr.getStr(miLang, "IEtherStr(10)")
        rdoDI1to7_Comm.Text = cIEStr.getStr(miLang, "IEtherStr(11)")
        rdoDI0_HW.Text = cIEStr.getStr(miLang, "IEtherStr(10)")
        rdoDI0_Comm.Text = cIEStr.getStr(miLang, "IEtherStr(11)")
        rdoValue_HW.Text = cIEStr.getStr(miLang, "IEtherStr(10)")
        rdoValue_Comm.Text = cIEStr.getStr(miLang, "IEtherStr(11)")
        grpBasicConfig.Text = cIEStr.getStr(miLang, "IEtherStr(12)")
        lblSelProtocol.Text = cIEStr.getStr(miLang, "IEtherStr(13)")
        lblSlaveID.Text = cIEStr.getStr(miLang, "IEtherStr(14)")
        lblFirmwareVer.Text = cIEStr.getStr(miLang, "IEtherStr(15)")
        lblDeviceName.Text = cIEStr.getStr(miLang, "IEtherStr(17)")

        btnReLoad.Text = cIEStr.getStr(miLang, "IEtherStr(18)")
        btnParaSet.Text = cIEStr.getStr(miLang, "IEtherStr(19)")
        lblCaution.Text = cIEStr.getStr(miLang, "IEtherStr(20)")
        btnDeleteInput.Text = cIEStr.getStr(miLang, "IEtherStr(21)")
        btnSetInput.Text = cIEStr.getStr(miLang, "IEtherStr(22)")
        btnAllDeleteInput.Text = cIEStr.getStr(miLang, "IEtherStr(23)")
        btnDeleteOutput.Text = cIEStr.getStr(miLang, "IEtherStr(21)")
        btnSetOutput.Text = cIEStr.getStr(miLang, "IEtherStr(22)")
        btnAllDeleteOutput.Text = cIEStr.getStr(miLang, "IEtherStr(23)")
        grpIPaddress.Text = cIEStr.getStr(miLang, "IEtherStr(25)")
        lblInput.Text = cIEStr.getStr(miLang, "IEtherStr(40)")
        lblOutput.Text = cIEStr.getStr(miLang, "IEtherStr(41)")
        GrpIO.Text = cIEStr.getStr(miLang, "IEtherStr(44)")
        btnFileSave.Text = cIEStr.getStr(miLang, "IEtherStr(45)")
        btnFileRead.Text = cIEStr.getStr(miLang, "IEtherStr(46)")

        grpFile.Text = cIEStr.getStr(miLang, "IEtherStr(57)")
        grpEternetEnb.Text = cIEStr.getStr(miLang, "IEtherStr(61)")
        chkEternetEnb.Text = cIEStr.getStr(miLang, "IEtherStr(62)")


    End Function


    ''' <summary>
    ''' A confirm result of 0 cancels the close. The size and file path are written to the ini file
    ''' whether or not the close goes ahead, so Load and FormFlexible restore them next time.
    ''' </summary>
    Private Sub frmIEther_FormClosing(sender As System.Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        Dim bCancel As Boolean = e.Cancel
        Dim eCloseReason As CloseReason = e.CloseReason

        If CommonLib.MsgConfirm(IEtherStr(36)) = 0 Then
            bCancel = True
        End If
        e.Cancel = bCancel

        prof.WriteValue("user", "ifrmIEtherWidth", CStr(Me.Width))
        prof.WriteValue("user", "ifrmIEtherHeight", CStr(Me.Height))
        'e-CONファイル
        prof.WriteValue("user", "sIEtherSaveFile", msSaveFile)

    End Sub
    ''' <summary>
    ''' SizeChanged can fire before Load creates _form_resize, so rescaling waits until that object
    ''' exists.
    ''' </summary>
    Private Sub frmIEther_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        If Not IsNothing(_form_resize) Then
            Call FormReSize()
        End If
    End Sub
    ''' <summary>
    ''' Rescales the controls, then spreads each grid's height over its rows plus one extra share
    ''' for the header: 340 pixels and 16 rows give Int(340 / 17) = 20 per row. An empty grid keeps
    ''' its rows as they are.
    ''' </summary>
    Private Sub FormReSize()
        Dim y As Integer
        Dim iCnt As Integer

        _form_resize._resize()

        With dgvInput
            If .RowCount <> 0 Then
                '行の高さを計算　（ヘッダー行の高さは一旦考慮しないものとする）
                y = Int(.Height / (.RowCount + 1))      'Int()は小数点切り捨て
                For iCnt = 0 To .RowCount - 1
                    .Rows(iCnt).Height = y
                Next
            End If
        End With

        With dgvOutput
            If .RowCount <> 0 Then
                '行の高さを計算　（ヘッダー行の高さは一旦考慮しないものとする）
                y = Int(.Height / (.RowCount + 1))      'Int()は小数点切り捨て
                For iCnt = 0 To .RowCount - 1
                    .Rows(iCnt).Height = y
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' フォームのサイズを復元
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub FormFlexible()
        ' Repeats the size restore from Load after the grids have rows, then calls FormReSize so
        ' the row heights match the restored size.
        If Not IsNothing(_form_resize) Then

            Dim sWidth As String
            Dim sHeight As String
            Dim iMaxWidth As Integer
            Dim iMaxHeight As Integer

            sWidth = prof.ReadValue("user", "ifrmIEtherWidth")
            sHeight = prof.ReadValue("user", "ifrmIEtherHeight")

            If IsNumeric(sWidth) Then Me.Width = CInt(sWidth)
            If IsNumeric(sHeight) Then Me.Height = CInt(sHeight)

            iMaxWidth = System.Windows.Forms.SystemInformation.WorkingArea.Width
            iMaxHeight = System.Windows.Forms.SystemInformation.WorkingArea.Height

            If iMaxWidth < Me.Width Then Me.Width = iMaxWidth
            If iMaxHeight < Me.Height Then Me.Height = iMaxHeight

            Me.Location = New System.Drawing.Point(CInt((iMaxWidth - Me.Width) / 2), CInt((iMaxHeight - Me.Height) / 2))
            FormReSize()
        End If
    End Sub

    ''' <summary>
    ''' ウィンドウメッセージのディスパッチ
    ''' </summary>
    ''' <param name="m"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' WM_SIZING keeps the design aspect ratio by recalculating the side that is not dragged
        ' from formWidth/formHeight. Example with an 800 x 600 design size: dragging the right
        ' edge to 1000 wide gives a height of 600 * 1000 / 800 = 750. WM_DISPLAYCHANGE only
        ' shrinks the form to the new working area. Neither of these two messages is passed to
        ' MyBase.WndProc; all others are.
        Select Case m.Msg
            Case Me.WM_SIZING
                'ウィンドウのサイズ変更中

                'RECT構造体を取得
                Dim rc As RECT = CType(System.Runtime.InteropServices.Marshal.PtrToStructure(m.LParam, GetType(RECT)), RECT)

                Dim x As Integer = rc.right - rc.left       '幅を計算
                Dim y As Integer = rc.bottom - rc.top       '高さを計算

                'どの辺が変更されているか
                Select Case m.WParam.ToInt32()

                    Case WMSZ_LEFT, WMSZ_RIGHT
                        '左または右の辺をドラッグしている
                        '高さを修正
                        rc.bottom = CInt(rc.top + formHeight * x / formWidth)
                    Case WMSZ_TOP, WMSZ_BOTTOM
                        '上または下の辺をドラッグしている
                        '幅を修正
                        rc.right = CInt(rc.left + formWidth * y / formHeight)
                    ' For the left corners the width follows the height and the left edge moves,
                    ' so the right edge stays fixed.
                    Case WMSZ_TOPLEFT, WMSZ_BOTTOMLEFT
                        '左上または左下の頂点をドラッグしている
                        '幅を修正
                        rc.left = CInt(rc.right - formWidth * y / formHeight)
                    ' For the top-right corner the top edge moves, so the bottom stays fixed.
                    Case WMSZ_TOPRIGHT
                        '右上の頂点をドラッグしている
                        '高さを修正
                        rc.top = CInt(rc.bottom - formHeight * x / formWidth)
                    Case WMSZ_BOTTOMRIGHT
                        '右下の頂点をドラッグしている
                        '高さを修正
                        rc.bottom = CInt(rc.top + formHeight * x / formWidth)
                End Select

                'フォームのサイズを制限
                formLimit(rc)

                '変更した構造体の内容を書き戻す
                '（windows本来の処理はさせない）
                System.Runtime.InteropServices.Marshal.StructureToPtr(rc, m.LParam, False)
            Case WM_DISPLAYCHANGE
                'ディスプレイの解像度が変わった

                If System.Windows.Forms.SystemInformation.WorkingArea.Width < Me.Width Then
                    '作業領域の幅よりも、フォームの幅が広ければ
                    '作業領域の幅に縮める
                    Me.Width = System.Windows.Forms.SystemInformation.WorkingArea.Width
                End If
                If System.Windows.Forms.SystemInformation.WorkingArea.Height < Me.Height Then
                    '作業領域の高さよりも、フォームの高さが高ければ
                    '作業領域の高さに縮める
                    Me.Height = System.Windows.Forms.SystemInformation.WorkingArea.Height
                End If
            Case Else
                Call MyBase.WndProc(m)
        End Select
    End Sub

    ''' <summary>
    ''' Caps the proposed rectangle to the primary screen's working area while keeping the aspect
    ''' ratio. An oversize height is cut first and the width recalculated; then the width is checked
    ''' and the height recalculated. Example: with an 800 x 600 design size, a 700-high area and an
    ''' area at least 933 wide, a 1200 x 900 proposal becomes 933 x 700.
    ''' </summary>
    Sub formLimit(ByRef rc As RECT)
        Dim _maxHeight As Integer = Screen.PrimaryScreen.WorkingArea.Height
        Dim _maxWidth As Integer = Screen.PrimaryScreen.WorkingArea.Width


        If _maxHeight < (rc.bottom - rc.top) Then
            rc.bottom = _maxHeight + rc.top
            rc.right = CInt(rc.left + formWidth * (rc.bottom - rc.top) / formHeight)
        End If
        If _maxWidth < (rc.right - rc.left) Then
            rc.right = _maxWidth + rc.left
            rc.bottom = CInt(rc.top + formHeight * (rc.right - rc.left) / formWidth)

        End If


    End Sub

    ''' <summary>
    ''' Any click opens or closes the clicked node. A click on a root also clears the pending input
    ''' selection, so Set does nothing until a child is chosen.
    ''' </summary>
    Private Sub treeInput_NodeMouseClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles treeInput.NodeMouseClick
        If e.Node.IsExpanded Then
            e.Node.Collapse()
        Else
            e.Node.Expand()
        End If
        If IsNothing(e.Node.Parent) Then
            mSelNodeInput = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Same toggle for the output tree; a root click clears mSelNodeOutput.
    ''' </summary>
    Private Sub treeOutput_NodeMouseClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles treeOutput.NodeMouseClick
        If e.Node.IsExpanded Then
            e.Node.Collapse()
        Else
            e.Node.Expand()
        End If
        If IsNothing(e.Node.Parent) Then
            mSelNodeOutput = Nothing
        End If


    End Sub

    ''' <summary>
    ''' The address boxes keep their text while disabled, and that text is still saved and written.
    ''' </summary>
    Private Sub chkDHCP_CheckedChanged(sender As Object, e As EventArgs) Handles chkDHCP.CheckedChanged
        '-----------------------------------
        'DHCPセット（Disabled）
        '-----------------------------------
        If chkDHCP.Checked Then
            txtAddrIP.Enabled = False
            txtAddrSubnet.Enabled = False
            txtAddrGateway.Enabled = False
        Else
            txtAddrIP.Enabled = True
            txtAddrSubnet.Enabled = True
            txtAddrGateway.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the save dialog in the folder of the last file, or in the parent of the program folder
    ''' when that folder no longer exists, then writes through SaveDataFile. msSaveFile changes only
    ''' when SaveDataFile returns 0.
    ''' </summary>
    Private Sub btnFileSave_Click(sender As Object, e As EventArgs) Handles btnFileSave.Click
        Dim iTop As Short
        Dim sDefPath As String = ""
        Dim sSplit() As String
        On Error GoTo Err_Event

        ' InStrRev is 1-based. For "C:\data\ie.txt" it returns 8, so Substring(0, 7) is the folder
        ' without the final backslash and Substring(8) is the name "ie.txt". With no backslash the
        ' folder stays empty and the whole path becomes the name.
        iTop = InStrRev(msSaveFile, "\")

        If iTop <> 0 Then
            '前回フォルダ
            sDefPath = msSaveFile.Substring(0, iTop - 1)
        End If
        '存在しない場合、初期値
        If Not ExistFolder(sDefPath) Then
            '前回フォルダが見つからない場合、HybridWin.exeの親フォルダ
            sSplit = Split(My.Application.Info.DirectoryPath, "\")
            ' Dropping the last path element gives the parent folder: a program folder
            ' "C:\tools\app" yields "C:\tools".
            ReDim Preserve sSplit(UBound(sSplit) - 1)
            sDefPath = Join(sSplit, "\")
        End If

        With dlgOpenFileSave
            .InitialDirectory = sDefPath
            .FileName = msSaveFile.Substring(iTop, (msSaveFile.Length) - iTop)
            .DefaultExt = "txt"
            .Filter = IEtherStr(47)
            If .ShowDialog() = DialogResult.Cancel Then Exit Sub
        End With

        If dlgOpenFileSave.FileName <> "" Then
            'デフォルトパス注意
            If SaveDataFile(dlgOpenFileSave.FileName) <> 0 Then Exit Sub
            Me.Activate()
            'e-CON制御ファイルセーブファイル名
            msSaveFile = dlgOpenFileSave.FileName
        End If
        Exit Sub
Err_Event:
        ' Error number 2 ends the handler quietly. Any other error switches error handling off,
        ' and Resume repeats the failing statement, so the error then reaches the caller.
        If Err.Number <> 2 Then
            On Error GoTo 0
            Resume
        End If
    End Sub

    ''' <summary>
    ''' Writes one tab-separated key/value line per setting. The values come from the controls, not
    ''' from cPara, so edits not yet sent to the unit are saved too. Returns 0 on success, the Short
    ''' default, and -1 when the file cannot be opened or a value cannot be written. A full file has
    ''' one comment line and 57 key lines, which fits in the 101 rows btnFileRead_Click reserves.
    ''' </summary>
    Public Function SaveDataFile(ByRef sFilePath As String) As Short

        Dim nFileNo As Short
        Dim iCnt As Short
        Dim iSplit(4) As Integer
        Dim iInsertInput As Integer
        Dim iInsertOutput As Integer
        Dim skeyI As String = FILE_PARA_INPUT
        Dim skeyO As String = FILE_PARA_OUTPUT
        Dim iDHCPa As Integer = 0 'true...1、false...0
        Dim iEtherEnb As Integer = 0 'true...1、false...0

        On Error GoTo Err_File
        nFileNo = FreeFile()
        FileOpen(nFileNo, sFilePath, OpenMode.Output)
        ' From here on, errors close the file in Err_Set. The first line starts with an
        ' apostrophe, so Str2keyValue skips it.
        On Error GoTo Err_Set

        'ファイルヘッダ作成
        PrintLine(nFileNo, "' " & Today() & " " & TimeOfDay())
        PrintLine(nFileNo, FILE_PARA_HYBRID_WIN & vbTab &
                My.Application.Info.Version.Major & "." &
                My.Application.Info.Version.Minor & "." &
                My.Application.Info.Version.Build
                )
        PrintLine(nFileNo, FILE_PARA_ROM & vbTab & CommonLib.gsCrRomType)
        PrintLine(nFileNo, FILE_PARA_REV & vbTab & CommonLib.gsCrRevType)
        PrintLine(nFileNo, FILE_PARA_SUM & vbTab & CommonLib.gsCrRomSum)
        PrintLine(nFileNo, FILE_PARA_PARA & vbTab & CommonLib.gsCrUnitType)

        'EtherNet-IP有効/無効(True...1, False...0)
        If chkEternetEnb.Checked Then iEtherEnb = 1
        PrintLine(nFileNo, FILE_PARA_ET_E & vbTab & iEtherEnb)

        'DM_S(dip-SW)入力元選択
        PrintLine(nFileNo, FILE_PARA_DM_S & vbTab & getDM_S())

        'プロトコル
        PrintLine(nFileNo, FILE_PARA_PROTOCOL & vbTab & cmbSelProtocol.Text.Substring(0, 1))

        'DHCP(True...1, False...0)
        If chkDHCP.Checked Then iDHCPa = 1
        PrintLine(nFileNo, FILE_PARA_DHCP & vbTab & iDHCPa)

        'Slave ID
        PrintLine(nFileNo, FILE_PARA_SLAVE_ID & vbTab & udcVal.Value)

        'Ipアドレス
        '設定値チェック
        '※txtbox(結果 文字列)からバイト列に変換してiSplitに格納
        If Not Str2Octet(txtAddrIP.Text, iSplit, 0, lblIPaddress.Text) Then GoTo Err_Set
        ' iSplit is reused for all three addresses; each Str2Octet call overwrites slots 0 to 3
        ' before they are printed.
        PrintLine(nFileNo, FILE_PARA_IP1 & vbTab & iSplit(OCTET1))
        PrintLine(nFileNo, FILE_PARA_IP2 & vbTab & iSplit(OCTET2))
        PrintLine(nFileNo, FILE_PARA_IP3 & vbTab & iSplit(OCTET3))
        PrintLine(nFileNo, FILE_PARA_IP4 & vbTab & iSplit(OCTET4))
        If Not Str2Octet(txtAddrSubnet.Text, iSplit, 0, lblSubnetMask.Text) Then GoTo Err_Set
        PrintLine(nFileNo, FILE_PARA_SUBNET1 & vbTab & iSplit(OCTET1))
        PrintLine(nFileNo, FILE_PARA_SUBNET2 & vbTab & iSplit(OCTET2))
        PrintLine(nFileNo, FILE_PARA_SUBNET3 & vbTab & iSplit(OCTET3))
        PrintLine(nFileNo, FILE_PARA_SUBNET4 & vbTab & iSplit(OCTET4))

        If Not Str2Octet(txtAddrGateway.Text, iSplit, 0, lblDefaultGateway.Text) Then GoTo Err_Set
        PrintLine(nFileNo, FILE_PARA_GATEW1 & vbTab & iSplit(OCTET1))
        PrintLine(nFileNo, FILE_PARA_GATEW2 & vbTab & iSplit(OCTET2))
        PrintLine(nFileNo, FILE_PARA_GATEW3 & vbTab & iSplit(OCTET3))
        PrintLine(nFileNo, FILE_PARA_GATEW4 & vbTab & iSplit(OCTET4))

        'IO設定
        For iCnt = 0 To 15
            iInsertInput = SetIO_Para(dgvInput(3, iCnt).Value)
            iInsertOutput = SetIO_Para(dgvOutput(3, iCnt).Value)
            ' The keys are built the same way as in the reader: row 3 gives "Input Data3 :" and
            ' "Output Data3 :", each followed by that row's ID.
            PrintLine(nFileNo, skeyI.Insert(FILE_PARA_INPUT_INSERT, iCnt) & vbTab & iInsertInput)
            PrintLine(nFileNo, skeyO.Insert(FILE_PARA_OUTPUT_INSERT, iCnt) & vbTab & iInsertOutput)
        Next iCnt

        '機器情報
        PrintLine(nFileNo, FILE_PARA_MAC & vbTab & txtAddrMac.Text)
        PrintLine(nFileNo, FILE_PARA_FIRMWARE_VER & vbTab & txtFirmwareVer.Text)
        PrintLine(nFileNo, FILE_PARA_DEVICE_NAME & vbTab & txtDeviceName.Text)

        FileClose(nFileNo)

        gWaitDlg.CloseEx()

        Exit Function

Err_File:
        'ファイルオープンエラー
        gWaitDlg.CloseEx()
        Call CommonLib.MsgWarning(IEtherStr(48))
        SaveDataFile = -1
        Exit Function
Err_Set:
        'データセットエラー
        gWaitDlg.CloseEx()
        Call CommonLib.MsgWarning(IEtherStr(49))
        FileClose(nFileNo)
        SaveDataFile = -1
        Exit Function

    End Function

    ''' <summary>
    ''' Loads a saved file into cPara and the controls without contacting the unit. Values are
    ''' collected in the local iValue array and copied into cPara only after the ROM check and every
    ''' key lookup succeed, so a bad file leaves cPara unchanged. Every index the file does not
    ''' supply is copied as 0.
    ''' </summary>
    Private Sub btnFileRead_Click(sender As Object, e As EventArgs) Handles btnFileRead.Click
        Dim iPos As Short
        Dim sSplit() As String
        ' 101 rows by 3 columns. Only columns 0 (key) and 1 (value) are used, which leaves room
        ' for the 57 key lines SaveDataFile writes.
        Dim sKeyValue(100, 2) As String
        Dim iLoop As Integer
        Dim iValue(cPara.max) As Integer
        Dim sFileRom As String
        Dim skeyI As String = FILE_PARA_INPUT
        Dim skeyO As String = FILE_PARA_OUTPUT
        Dim sFilePath As String

        On Error GoTo Err_Event

        iPos = InStrRev(msSaveFile, "\")
        ' Unlike in btnFileSave_Click, the folder keeps its trailing backslash, because Substring
        ' uses iPos instead of iPos - 1.
        sFilePath = msSaveFile.Substring(0, iPos)
        '存在しない場合、初期値
        If Not ExistFolder(sFilePath) Then
            'msSaveFileからフォルダが見つからない場合、HybridWin.exeの親フォルダ
            sSplit = Split(My.Application.Info.DirectoryPath, "\")
            ReDim Preserve sSplit(UBound(sSplit) - 1)
            sFilePath = Join(sSplit, "\")
        End If

        With dlgOpenFileOpen
            .InitialDirectory = sFilePath
            .FileName = msSaveFile.Substring(iPos, (msSaveFile.Length) - iPos)
            .DefaultExt = "txt"
            .CheckFileExists = True
            .CheckPathExists = True
            .CheckPathExists = True
            .Filter = IEtherStr(50)
            .ShowReadOnly = False
            If .ShowDialog() = DialogResult.Cancel Then Exit Sub
        End With

        If dlgOpenFileOpen.FileName <> "" Then
            If Not Str2keyValue(dlgOpenFileOpen.FileName, sKeyValue) Then GoTo Err_Event

            'ROM種別
            sFileRom = getKey2Str(sKeyValue, FILE_PARA_ROM)

            ' The file's ROM type must share its first four characters with the connected unit;
            ' otherwise nothing is loaded.
            Select Case CommonLib.gsCrRomType.Substring(0, 4)
                Case sFileRom.Substring(0, 4)
                    '入力値がOKなら
                Case Else
                    CommonLib.MsgConfirm(IEtherStr(52))
                    Exit Sub
            End Select

            'EtherNet-IP有効
            If getKey2Value(sKeyValue, FILE_PARA_ET_E, iValue(clsIEPara.C_NUM.C08_ET_E)) = False Then GoTo Err_Event
            'コマンド入力元
            If getKey2Value(sKeyValue, FILE_PARA_DM_S, iValue(clsIEPara.C_NUM.C09_DM_S)) = False Then GoTo Err_Event
            'プロトコル
            If getKey2Value(sKeyValue, FILE_PARA_PROTOCOL, iValue(clsIEPara.C_NUM.C10_CTYE)) = False Then GoTo Err_Event

            'DHCP
            If getKey2Value(sKeyValue, FILE_PARA_DHCP, iValue(clsIEPara.C_NUM.C11_IP_S)) = False Then GoTo Err_Event

            'Slave ID
            If getKey2Value(sKeyValue, FILE_PARA_SLAVE_ID, iValue(clsIEPara.C_NUM.C12_ECID)) = False Then GoTo Err_Event

            'ipAddress
            If getKey2Value(sKeyValue, FILE_PARA_IP1, iValue(clsIEPara.C_NUM.C13_IP01)) = False Then GoTo Err_Event
            If getKey2Value(sKeyValue, FILE_PARA_IP2, iValue(clsIEPara.C_NUM.C14_IP02)) = False Then GoTo Err_Event
            If getKey2Value(sKeyValue, FILE_PARA_IP3, iValue(clsIEPara.C_NUM.C15_IP03)) = False Then GoTo Err_Event
            If getKey2Value(sKeyValue, FILE_PARA_IP4, iValue(clsIEPara.C_NUM.C16_IP04)) = False Then GoTo Err_Event

            'subnetmask
            If getKey2Value(sKeyValue, FILE_PARA_SUBNET1, iValue(clsIEPara.C_NUM.C17_SNM1)) = False Then GoTo Err_Event
            If getKey2Value(sKeyValue, FILE_PARA_SUBNET2, iValue(clsIEPara.C_NUM.C18_SNM2)) = False Then GoTo Err_Event
            If getKey2Value(sKeyValue, FILE_PARA_SUBNET3, iValue(clsIEPara.C_NUM.C19_SNM3)) = False Then GoTo Err_Event
            If getKey2Value(sKeyValue, FILE_PARA_SUBNET4, iValue(clsIEPara.C_NUM.C20_SNM4)) = False Then GoTo Err_Event
            'DefaultGATEWAY
            If getKey2Value(sKeyValue, FILE_PARA_GATEW1, iValue(clsIEPara.C_NUM.C21_DGW1)) = False Then GoTo Err_Event
            If getKey2Value(sKeyValue, FILE_PARA_GATEW2, iValue(clsIEPara.C_NUM.C22_DGW2)) = False Then GoTo Err_Event
            If getKey2Value(sKeyValue, FILE_PARA_GATEW3, iValue(clsIEPara.C_NUM.C23_DGW3)) = False Then GoTo Err_Event
            If getKey2Value(sKeyValue, FILE_PARA_GATEW4, iValue(clsIEPara.C_NUM.C24_DGW4)) = False Then GoTo Err_Event

            ' The loop runs 0 to 15, matching the key names SaveDataFile generates.
            For iLoop = 0 To 15
                If getKey2Value(sKeyValue, skeyI.Insert(FILE_PARA_INPUT_INSERT, iLoop), iValue(clsIEPara.C_NUM.C29_CI01 + iLoop)) = False Then GoTo Err_Event
                If getKey2Value(sKeyValue, skeyO.Insert(FILE_PARA_OUTPUT_INSERT, iLoop), iValue(clsIEPara.C_NUM.C45_CO01 + iLoop)) = False Then GoTo Err_Event
            Next iLoop

            For iLoop = 0 To cPara.max
                cPara.iValue(iLoop) = iValue(iLoop)
            Next iLoop

            ' cPara.iValueをコントロールに反映
            Call setValue2Ctrl()

            'e-CON制御ファイルセーブファイル名
            msSaveFile = dlgOpenFileOpen.FileName

        End If
        Exit Sub
Err_Event:
        'ファイル読込みエラー
        CommonLib.MsgWarning(IEtherStr(51))
        Exit Sub

    End Sub
    ''' <summary>
    ''' Reads the file line by line into sData, one row per non-comment line. Column 0 gets the text
    ''' before the first tab, and column 1 the text after it when there is one. Lines starting with
    ''' an apostrophe are skipped. Any error, including more lines than sData has rows, closes the
    ''' file and returns False.
    ''' </summary>
    Public Function Str2keyValue(ByRef sFileName As String, ByRef sData(,) As String) As Boolean
        Dim nFileNumber As Short
        Dim sLineWork As String
        Dim sKeyVal() As String
        Dim iCntWork As Short = 0

        On Error GoTo Err_Read
        nFileNumber = FreeFile()
        FileOpen(nFileNumber, sFileName, OpenMode.Input)
        While Not EOF(nFileNumber)
            ' データを読み込む
            sLineWork = LineInput(nFileNumber)
            If sLineWork(0) = "'" Then
                'コメント
            Else
                sKeyVal = Split(sLineWork, vbTab)
                sData(iCntWork, 0) = sKeyVal(0)
                If sKeyVal.Length > 1 Then
                    sData(iCntWork, 1) = sKeyVal(1)
                End If
                iCntWork = iCntWork + 1
            End If
        End While
        FileClose(nFileNumber)
        Str2keyValue = True

        Exit Function

Err_Read:
        FileClose(nFileNumber)

        Str2keyValue = False

    End Function

    ''' <summary>
    ''' Finds the first row whose key equals sKey exactly and converts its value to Integer into
    ''' iValue. A missing key, or a value that cannot be converted, returns False, and iValue is
    ''' changed only on success.
    ''' </summary>
    Public Function getKey2Value(ByVal sAry(,) As String, sKey As String, ByRef iValue As Integer) As Boolean
        Const ThisSub As String = "getKey2Value"

        On Error GoTo Err_Event

        Dim iPos As Integer

        For iPos = 0 To sAry.GetUpperBound(0)
            If sKey = sAry(iPos, 0) Then
                'キーに対応する値を取得
                iValue = sAry(iPos, 1)
                getKey2Value = True
                Exit Function
            End If
        Next

Err_Event:
        getKey2Value = False
    End Function

    ''' <summary>
    ''' Returns the value text of the first row whose key equals sKey exactly.
    ''' </summary>
    Public Function getKey2Str(ByVal sAry(,) As String, sKey As String) As String
        Dim iPos As Integer

        getKey2Str = ""
        For iPos = 0 To sAry.GetUpperBound(0)
            If sKey = sAry(iPos, 0) Then
                'キーに対応する文字列を取得
                getKey2Str = sAry(iPos, 1)

                Exit Function
            End If
        Next

        getKey2Str = False

    End Function

    ''' <summary>
    ''' Copies the numeric value back into the text, so the text shown matches Value.
    ''' </summary>
    Private Sub udcVal_LostFocus(sender As Object, e As EventArgs) Handles udcVal.LostFocus
        'デバイスIDカーソルがUpDown時にテキストを変換し表示
        udcVal.Text = udcVal.Value
    End Sub

    ''' <summary>
    ''' Closing the form ends the communication session and brings back the main window that Load
    ''' hid.
    ''' </summary>
    Private Sub frmIEther_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        'frmCommu閉じる
        frmCommu.comClose()
        'frmMain表示
        frmMain.Visible = True
    End Sub
End Class
