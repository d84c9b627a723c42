' Holds the table of which form controls are enabled in each communication and sampling state,
' plus a string array for saved measurement settings. tCtrlEnb is indexed by a state from
' enumGraphCtrl, and its obj array by a control from enmGraphCtrl. InitControlEnable fills the
' table and calls InitDriveEnable and InitFolderEnable for the drive and save-folder controls.
' Each element's Initialize must run before these subs, because obj is declared without bounds,
' and any state and control pair they never assign stays False.
Imports HybridWin.stdGraphDef.enumGraphCtrl
Imports HybridWin.stdGraphDef.enmGraphCtrl
Imports HybridWin.stdGraphDef.enmSaveMesure

Module stdGraphDef

    'INIファイル用
    Dim prof As New Profile

    Public Structure typCtrlEnable
        ''' <summary>
        ''' VBFixedArray only records a size for file I/O; the array itself is allocated by
        ''' Initialize.
        ''' </summary>
        <VBFixedArray(CTRL_Max - 1)> Dim obj() As Boolean
        Sub Initialize()
            ' Allocates CTRL_Max entries, all False; calling it again clears any flags already
            ' set.
            ReDim obj(CTRL_Max - 1)
        End Sub
    End Structure
    '状況設定
    Public tCtrlEnb(STATMax - 1) As typCtrlEnable

    ''' <summary>
    ''' Values 0 to 4 select the first index of tCtrlEnb, and STATMax is the count that sizes it.
    ''' </summary>
    Public Enum enumGraphCtrl
        STATCommStart = 0
        STATSamplingStart       '// サンプリングスタート状態
        STATOffLine             '// オフライン
        ''' <summary>
        ''' Only the end button is set for this state, so every other control is disabled in it.
        ''' </summary>
        STATDisEnableAll
        STATCommStop
        STATMax
    End Enum


    '状況コントロール
    Public Enum enmGraphCtrl
        ''' <summary>
        ''' Each value indexes obj in declaration order, starting at 0 for this button.
        ''' </summary>
        CTRL_btnCommStart

        CTRL_btnCommStop

        CTRL_btnSamplingStart
        CTRL_btnSamplingStop

        CTRL_grpbtnFile
        CTRL_grpGainRead
        CTRL_grpGraphOpearte
        CTRL_grpCursor

        CTRL_btnGraph
        CTRL_btnEnd
        CTRL_cmbScaleX
        CTRL_cmbScaleY
        CTRL_sldAxisX
        CTRL_sldAxisY
        CTRL_cmbData
        CTRL_txtSpanOffset
        CTRL_chkData
        CTRL_grpTrigJoken
        CTRL_grpSampleSet
        CTRL_flxMoni
        CTRL_flxSpe
        CTRL_cmbDrive
        CTRL_txtValue
        CTRL_btnSetDrive
        CTRL_txtSaveFileName
        CTRL_txtSaveFolder
        CTRL_btnSetFolder
        CTRL_cmbSampleInterval

        ''' <summary>
        ''' Equals the count of controls above it, 28, and sizes every obj array, so new controls
        ''' must be inserted above it.
        ''' </summary>
        CTRL_Max
    End Enum

    ''' <summary>
    ''' Holds SAVE_MeaNum strings, one per enmSaveMesure value, and each entry is addressed by that
    ''' member's index.
    ''' </summary>
    Public sSaveDataMeasure(SAVE_MeaNum - 1) As String

    Public Enum enmSaveMesure
        SAVE_OptionData1
        SAVE_OptionData2
        SAVE_SamplingMode
        SAVE_SamplingInterval
        SAVE_TrigType
        SAVE_TrigPre
        SAVE_TrigA_Ch
        SAVE_TrigA_Value
        SAVE_TrigA_Edge
        SAVE_TrigB_Ch
        SAVE_TrigB_Value
        SAVE_TrigB_Edge
        SAVE_Gain_P_G
        SAVE_Gain_P_IN
        SAVE_Gain_P_KP
        SAVE_Gain_V_G
        SAVE_Gain_V_IN
        SAVE_Gain_V_KP
        SAVE_Gain_B_G
        SAVE_Gain_B_IN
        SAVE_Gain_B_KP
        SAVE_cmbRangeX
        SAVE_cmbRangeY
        ''' <summary>
        ''' Count of the members above it, 23; a new setting must be added before it to get a slot.
        ''' </summary>
        SAVE_MeaNum
    End Enum

    ''' <summary>
    ''' The drive controls are enabled only in STATCommStart. STATDisEnableAll is left alone and
    ''' stays False.
    ''' </summary>
    Public Sub InitDriveEnable()

        ' 駆動有効無効設定
        tCtrlEnb(STATCommStart).obj(CTRL_cmbDrive) = True
        tCtrlEnb(STATCommStart).obj(CTRL_txtValue) = True
        tCtrlEnb(STATCommStart).obj(CTRL_btnSetDrive) = True

        tCtrlEnb(STATSamplingStart).obj(CTRL_cmbDrive) = False
        tCtrlEnb(STATSamplingStart).obj(CTRL_txtValue) = False
        tCtrlEnb(STATSamplingStart).obj(CTRL_btnSetDrive) = False

        tCtrlEnb(STATOffLine).obj(CTRL_cmbDrive) = False
        tCtrlEnb(STATOffLine).obj(CTRL_txtValue) = False
        tCtrlEnb(STATOffLine).obj(CTRL_btnSetDrive) = False


        tCtrlEnb(STATCommStop).obj(CTRL_cmbDrive) = False
        tCtrlEnb(STATCommStop).obj(CTRL_txtValue) = False
        tCtrlEnb(STATCommStop).obj(CTRL_btnSetDrive) = False

    End Sub
    ''' <summary>
    ''' Same pattern for the save file name, folder and folder button: enabled only in
    ''' STATCommStart.
    ''' </summary>
    Public Sub InitFolderEnable()
        tCtrlEnb(STATCommStart).obj(CTRL_txtSaveFileName) = True
        tCtrlEnb(STATCommStart).obj(CTRL_txtSaveFolder) = True
        tCtrlEnb(STATCommStart).obj(CTRL_btnSetFolder) = True

        tCtrlEnb(STATSamplingStart).obj(CTRL_txtSaveFileName) = False
        tCtrlEnb(STATSamplingStart).obj(CTRL_txtSaveFolder) = False
        tCtrlEnb(STATSamplingStart).obj(CTRL_btnSetFolder) = False

        tCtrlEnb(STATOffLine).obj(CTRL_txtSaveFileName) = False
        tCtrlEnb(STATOffLine).obj(CTRL_txtSaveFolder) = False
        tCtrlEnb(STATOffLine).obj(CTRL_btnSetFolder) = False


        tCtrlEnb(STATCommStop).obj(CTRL_txtSaveFileName) = False
        tCtrlEnb(STATCommStop).obj(CTRL_txtSaveFolder) = False
        tCtrlEnb(STATCommStop).obj(CTRL_btnSetFolder) = False

    End Sub
    ''' <summary>
    ''' Each block sets one control across the states. InitDriveEnable and InitFolderEnable touch
    ''' only their own controls, so where they are called does not change the result.
    ''' </summary>
    Public Sub InitControlEnable()
        '//
        '// <<CTRL_btnCommStart>> 通信開始ボタン
        '//
        tCtrlEnb(STATCommStart).obj(CTRL_btnCommStart) = False
        tCtrlEnb(STATSamplingStart).obj(CTRL_btnCommStart) = False
        tCtrlEnb(STATOffLine).obj(CTRL_btnCommStart) = False
        ' Enabled only once communication has stopped, the reverse of the stop button below.
        tCtrlEnb(STATCommStop).obj(CTRL_btnCommStart) = True

        '//
        '// <<CTRL_btnCommStop>> 通信停止ボタン
        '//
        tCtrlEnb(STATCommStart).obj(CTRL_btnCommStop) = True
        tCtrlEnb(STATSamplingStart).obj(CTRL_btnCommStop) = False
        tCtrlEnb(STATOffLine).obj(CTRL_btnCommStop) = False
        tCtrlEnb(STATCommStop).obj(CTRL_btnCommStop) = False

        '//
        '// <<CTRL_btnSamplingStart>> <<CTRL_btnSamplingStop>> サンプリング開始・停止ボタン
        '//
        tCtrlEnb(STATCommStart).obj(CTRL_btnSamplingStart) = True
        tCtrlEnb(STATSamplingStart).obj(CTRL_btnSamplingStart) = False
        tCtrlEnb(STATOffLine).obj(CTRL_btnSamplingStart) = False
        tCtrlEnb(STATCommStop).obj(CTRL_btnSamplingStart) = False

        tCtrlEnb(STATCommStart).obj(CTRL_btnSamplingStop) = False
        ' Start and stop are never enabled in the same state: start only in STATCommStart, stop
        ' only while sampling.
        tCtrlEnb(STATSamplingStart).obj(CTRL_btnSamplingStop) = True
        tCtrlEnb(STATOffLine).obj(CTRL_btnSamplingStop) = False
        tCtrlEnb(STATCommStop).obj(CTRL_btnSamplingStop) = False

        '//
        '//  <CTRL_btnEnd>
        '//    アプリケーション終了ボタン
        '//
        tCtrlEnb(STATCommStart).obj(CTRL_btnEnd) = False
        tCtrlEnb(STATSamplingStart).obj(CTRL_btnEnd) = False
        tCtrlEnb(STATOffLine).obj(CTRL_btnEnd) = True
        tCtrlEnb(STATCommStop).obj(CTRL_btnEnd) = True
        ' The end button is blocked while communicating or sampling, and allowed in the offline,
        ' stopped and all-disabled states.
        tCtrlEnb(STATDisEnableAll).obj(CTRL_btnEnd) = True

        '//
        '//  <CTRL_cmbScaleX> <CTRL_cmbScaleY>
        '//    スケール表示比率設定コンボボックス
        '//
        tCtrlEnb(STATCommStart).obj(CTRL_cmbScaleY) = True
        tCtrlEnb(STATSamplingStart).obj(CTRL_cmbScaleY) = True
        tCtrlEnb(STATOffLine).obj(CTRL_cmbScaleY) = True
        tCtrlEnb(STATCommStop).obj(CTRL_cmbScaleY) = True

        tCtrlEnb(STATCommStart).obj(CTRL_cmbScaleX) = True
        tCtrlEnb(STATSamplingStart).obj(CTRL_cmbScaleX) = True
        tCtrlEnb(STATOffLine).obj(CTRL_cmbScaleX) = True
        tCtrlEnb(STATCommStop).obj(CTRL_cmbScaleX) = True

        '//
        '//  <CTRL_sldAxisX> <CTRL_sldAxisY>
        '//    レンジスクロールバー
        '//
        tCtrlEnb(STATCommStart).obj(CTRL_sldAxisY) = True
        tCtrlEnb(STATSamplingStart).obj(CTRL_sldAxisY) = True
        tCtrlEnb(STATOffLine).obj(CTRL_sldAxisY) = True
        tCtrlEnb(STATCommStop).obj(CTRL_sldAxisY) = True

        tCtrlEnb(STATCommStart).obj(CTRL_sldAxisX) = True
        ' Unlike the Y slider, the X slider is locked during sampling.
        tCtrlEnb(STATSamplingStart).obj(CTRL_sldAxisX) = False
        tCtrlEnb(STATOffLine).obj(CTRL_sldAxisX) = True
        tCtrlEnb(STATCommStop).obj(CTRL_sldAxisX) = True

        '// Sample Set
        tCtrlEnb(STATCommStart).obj(CTRL_grpSampleSet) = True
        tCtrlEnb(STATSamplingStart).obj(CTRL_grpSampleSet) = False
        tCtrlEnb(STATOffLine).obj(CTRL_grpSampleSet) = False
        ' Sample settings can be changed while communicating without sampling and after
        ' communication stops.
        tCtrlEnb(STATCommStop).obj(CTRL_grpSampleSet) = True

        '// 駆動有効無効設定
        InitDriveEnable()

        '// Setting Folder Path
        InitFolderEnable()

        '// Monitor Data / Cursor Data
        '// --------------------------------------------------------------------
        tCtrlEnb(STATCommStart).obj(CTRL_flxMoni) = True
        tCtrlEnb(STATCommStart).obj(CTRL_flxSpe) = True
        tCtrlEnb(STATSamplingStart).obj(CTRL_flxMoni) = False
        tCtrlEnb(STATSamplingStart).obj(CTRL_flxSpe) = False
        tCtrlEnb(STATOffLine).obj(CTRL_flxMoni) = False
        tCtrlEnb(STATOffLine).obj(CTRL_flxSpe) = False
        tCtrlEnb(STATCommStop).obj(CTRL_flxMoni) = False
        ' The monitor and cursor grids are enabled only in STATCommStart.
        tCtrlEnb(STATCommStop).obj(CTRL_flxSpe) = False

        '// Sample Interval
        tCtrlEnb(STATCommStart).obj(CTRL_cmbSampleInterval) = True
        tCtrlEnb(STATSamplingStart).obj(CTRL_cmbSampleInterval) = False
        tCtrlEnb(STATOffLine).obj(CTRL_cmbSampleInterval) = False
        ' The sampling interval combo box is enabled only in STATCommStart.
        tCtrlEnb(STATCommStop).obj(CTRL_cmbSampleInterval) = False

        '// File
        '// --------------------------------------------------------------------
        tCtrlEnb(STATCommStart).obj(CTRL_grpbtnFile) = True
        tCtrlEnb(STATSamplingStart).obj(CTRL_grpbtnFile) = False
        tCtrlEnb(STATOffLine).obj(CTRL_grpbtnFile) = True

        '// Gain
        '// --------------------------------------------------------------------
        tCtrlEnb(STATCommStart).obj(CTRL_grpGainRead) = True
        tCtrlEnb(STATSamplingStart).obj(CTRL_grpGainRead) = False
        ' Gain reading is enabled only in STATCommStart, not offline.
        tCtrlEnb(STATOffLine).obj(CTRL_grpGainRead) = False

        '// Graph
        '// --------------------------------------------------------------------
        tCtrlEnb(STATCommStart).obj(CTRL_grpGraphOpearte) = True
        tCtrlEnb(STATSamplingStart).obj(CTRL_grpGraphOpearte) = False
        tCtrlEnb(STATOffLine).obj(CTRL_grpGraphOpearte) = True

        '// Graph Cursor
        '// --------------------------------------------------------------------
        tCtrlEnb(STATCommStart).obj(CTRL_grpCursor) = True
        tCtrlEnb(STATSamplingStart).obj(CTRL_grpCursor) = False
        tCtrlEnb(STATOffLine).obj(CTRL_grpCursor) = True

        '//
        '//  <CTRL_btnGraph>
        '//    グラフ表示ボタン
        '//
        tCtrlEnb(STATCommStart).obj(CTRL_btnGraph) = True
        tCtrlEnb(STATSamplingStart).obj(CTRL_btnGraph) = False
        tCtrlEnb(STATOffLine).obj(CTRL_btnGraph) = True

        '//
        '//  <CTRL_cmbData>
        '//
        tCtrlEnb(STATCommStart).obj(CTRL_cmbData) = True
        tCtrlEnb(STATSamplingStart).obj(CTRL_cmbData) = False
        ' The data selector is enabled only in STATCommStart.
        tCtrlEnb(STATOffLine).obj(CTRL_cmbData) = False

        '//
        '//  <CTRL_txtSpanOffset>
        '//
        tCtrlEnb(STATCommStart).obj(CTRL_txtSpanOffset) = True
        tCtrlEnb(STATSamplingStart).obj(CTRL_txtSpanOffset) = False
        tCtrlEnb(STATOffLine).obj(CTRL_txtSpanOffset) = True

        '//
        '//  <CTRL_chkData(No)>
        '//    データインデックスチェックボックス
        '//
        tCtrlEnb(STATCommStart).obj(CTRL_chkData) = True
        tCtrlEnb(STATSamplingStart).obj(CTRL_chkData) = False
        tCtrlEnb(STATOffLine).obj(CTRL_chkData) = True

        '// Trig Joken
        tCtrlEnb(STATCommStart).obj(CTRL_grpTrigJoken) = True
        tCtrlEnb(STATSamplingStart).obj(CTRL_grpTrigJoken) = False
        ' Trigger conditions can be edited only in STATCommStart.
        tCtrlEnb(STATOffLine).obj(CTRL_grpTrigJoken) = False

    End Sub

End Module
