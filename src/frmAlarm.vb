' Holds the state and lookup tables for a Windows Forms alarm window. The window has three
' DataGridView grids, open and save file dialogs, a tooltip and a group box, along with numeric
' buffers and an Excel worksheet reference. Most of the class is integer constants that fix
' positions: ALM_ and PRE_ values index grid rows or columns, COMM_ values index slots in a
' separate flat data list, and the hexadecimal address constants locate blocks of EEPROM and flash
' data. For some groups an entry at COMM index n shows at ALM index n + 1, while other groups map
' entry by entry with no fixed offset. The two-dimensional arrays start unsized and the
' VLC_ALM_*_TOTAL fields start at 0, so both must be set before any loop relies on them.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
#Const click_on_event = 0 ' click event を使用する 

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmAlarm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container that disposable components can be added to, so they are released together with it
    ''' rather than one by one.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' These are public fields, not properties, so any code holding the form can read or replace
    ''' the dialog objects directly.
    ''' </summary>
    Public dlgSaveFileOpen As System.Windows.Forms.OpenFileDialog
    Public dlgSaveFileSave As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' WithEvents lets methods bind to this grid's events through Handles clauses; assigning
    ''' another grid to the field moves those bindings to the new object.
    ''' </summary>
    Friend WithEvents flxPresentInfo As System.Windows.Forms.DataGridView
    Friend WithEvents flxAlarmName As System.Windows.Forms.DataGridView
    Friend WithEvents flxAlarmInfo As System.Windows.Forms.DataGridView
    Friend WithEvents frameFile As System.Windows.Forms.GroupBox

  Private _form_resize As clsResize
  ''' <summary>
  ''' Both sizes start at 0, and a Double divided by 0 gives Infinity or NaN rather than an
  ''' exception, so a ratio taken before they are set goes wrong without any error being raised.
  ''' </summary>
  Private formWidth As Double
  Private formHeight As Double

  '   that the user is resizing.  
  'By processing this message, an application can monitor the 
  'size and position of the drag rectangle and, if needed,  
  'change its size or position



  Const VK_SNAPSHOT As Integer = &H2C
    ''' <summary>
    ''' Windows API call that synthesizes a keystroke; with VK_SNAPSHOT as bVk it simulates the
    ''' Print Screen key. dwFlags chooses between key down and key up, so a complete key press needs
    ''' two calls.
    ''' </summary>
    Private Declare Sub keybd_event Lib "user32" (ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As Integer)


    '-----------------
    '   VLC header
    '-----------------
    Dim mi As TYPE_MeaInfo

    Dim miFtype As Integer

    Dim msDelimiter As String  'リスト間デリミタ

    '---------------------------
    '   アラームコード表示用
    '---------------------------
    ''' <summary>
    ''' These are fields, not constants, despite the upper-case names. Each holds 0 until it is
    ''' assigned.
    ''' </summary>
    Private VLC_ALM_ITEM_TOTAL As Short
    Private VLC_ALM_HIS_TOTAL As Short
    ''' <summary>
    ''' Declared with Dim, which at class level is Private, the same as the two fields above it.
    ''' </summary>
    Dim VLC_ALM_DATA_TOTAL As Short

    ''' <summary>
    ''' Unlike the VLC_ALM fields above, which can change at run time, the AKZ and SUT history
    ''' counts are compile-time constants of 10.
    ''' </summary>
    Private Const VLC_ALM_AKZ_HIS_TOTAL As Short = 10

    Private Const VLC_ALM_AKZ_CODE As Short = 1
    Private Const VLC_ALM_AKZ_CODE_SUB As Short = 32

    Private Const VLC_ALM_SUT_HIS_TOTAL As Short = 10

    '----------------------------------------
    '   ドライブライン
    '----------------------------------------
    Private Const VLC_DRIVE_BLOCK_WD_TOTAL As Integer = 6
    Private Const VLC_AREA_DRIVE_DATA As Integer = &H4D '77
    Private Const VLC_ADR_DRIVE_EEP_MAX As Integer = &H140 '320

    ''' <summary>
    ''' Each group of three addresses is consecutive, in the order BLOCK, PAGE, EEP: 656 to 658
    ''' here, 806 to 808 for EHUR and 256 to 258 for VLC flash. One base address plus 0, 1 or 2
    ''' therefore reaches every member of a group.
    ''' </summary>
    Private Const SUT_EEP_DRIVE_BLOCK As Integer = &H290 '656
    Private Const SUT_EEP_DRIVE_PAGE As Integer = &H291  '657
    Private Const SUT_EEP_DRIVE_EEP As Integer = &H292   '658

    Private Const EHUR_EEP_DRIVE_BLOCK As Integer = &H326 '806
    Private Const EHUR_EEP_DRIVE_PAGE As Integer = &H327   '807
    Private Const EHUR_EEP_DRIVE_EEP As Integer = &H328    '808

    Private Const VLC_FLASH_DRIVE_BLOCK As Integer = &H100   '256
    Private Const VLC_FLASH_DRIVE_PAGE As Integer = &H101    '257
    Private Const VLC_FLASH_DRIVE_EEP As Integer = &H102     '258
    ''' <summary>
    ''' EEP_TOP is 7 past the flash base (256 + 7 = 263), while VLC_FLASH_DRIVE_TOP has the same
    ''' value as VLC_FLASH_DRIVE_BLOCK, 256.
    ''' </summary>
    Private Const VLC_FLASH_DRIVE_EEP_TOP As Integer = &H107  '263
    Private Const VLC_FLASH_DRIVE_TOP As Integer = &H100      '256

    '---------------------------
    '   ｸﾗｽ
    '---------------------------

    Private Const INI_FILE_NAME As String = ".\HybridWin.ini"


    '---------------------------
    '   FlexGrid column
    '---------------------------
    Private Const COL_AN_NAME As Short = 1

    ''' <summary>
    ''' Grid column positions for name, unit and data start at 1; column 0 has no name in this list.
    ''' </summary>
    Private Const COL_ALM_FIX_NAME As Short = 1
    Private Const COL_ALM_FIX_UNIT As Short = 2
    Private Const COL_ALM_FIX_DATA As Short = 3

    '-- 蓄熱サルT SUT   --
    Private Const ALM_NUM As Short = 0
    Private Const ALM_NAME As Short = 1
    Private Const ALM_POWER_ON_COUNT As Short = 2
    Private Const ALM_QF As Short = 3
    Private Const ALM_PF As Short = 4
    Private Const ALM_KAISEI_LOAD As Short = 5
    Private Const ALM_CUR As Short = 6
    Private Const ALM_CUR_CMD As Short = 7
    Private Const ALM_Q_CUR_CMD As Short = 8
    Private Const ALM_Q_CUR As Short = 9
    Private Const ALM_U_CUR As Short = 10
    Private Const ALM_V_CUR As Short = 11
    Private Const ALM_W_CUR As Short = 12
    Private Const ALM_SUM_REV_POWER_ON As Short = 13
    Private Const ALM_SUM_TIME_POWER_ON As Short = 14
    Private Const ALM_SUM_REV_MADE As Short = 15
    Private Const ALM_SUM_TIME_MADE As Short = 16
    Private Const ALM_FIN_TEMP As Short = 17
    Private Const ALM_MOTOR_TEMP As Short = 18
    Private Const ALM_PHASE As Short = 19

    ''' <summary>
    ''' Equals ALM_PHASE, the last SUT index, so it is the highest index and not a count: indexes 0
    ''' to 19 give 20 entries.
    ''' </summary>
    Private Const ALM_SUT_TOTAL As Short = 19

    '   -- Main Cir   --
    Private Const ALM_SPD_CMD As Short = 20
    Private Const ALM_VDC As Short = 21
    Private Const ALM_D_CUR As Short = 22
    Private Const ALM_PQ_NUM As Short = 23
    Private Const ALM_PUMP_L As Short = 24

    Private Const ALM_MAINCIRCUIT_CAPACITOR_DEDUCE As Short = 25
    Private Const ALM_REGENERATION_RESISTANCE_DEDUCE As Short = 26
    ''' <summary>
    ''' The Main Cir entries 20 to 26 extend the SUT list, so 0 to ALM_MC_SUT_TOTAL spans 27 entries
    ''' and the first 20 keep their SUT positions.
    ''' </summary>
    Private Const ALM_MC_SUT_TOTAL As Short = 26

    '-- Neo,NeoR,IN2 --
    Private Const ALM_NECO_NUM As Short = 0
    Private Const ALM_NECO_NAME As Short = 1
    Private Const ALM_NECO_POWER_ON_COUNT As Short = 2
    Private Const ALM_NECO_QF As Short = 3
    Private Const ALM_NECO_PF As Short = 4
    Private Const ALM_NECO_KAISEI_LOAD As Short = 5
    Private Const ALM_NECO_CUR As Short = 6
    Private Const ALM_NECO_CUR_CMD As Short = 7
    Private Const ALM_NECO_Q_CUR_CMD As Short = 8
    Private Const ALM_NECO_Q_CUR As Short = 9

    Private Const ALM_NECO_U_CUR As Short = 10
    Private Const ALM_NECO_V_CUR As Short = 11
    Private Const ALM_NECO_W_CUR As Short = 12
    Private Const ALM_NECO_SUM_REV_POWER_ON As Short = 13
    Private Const ALM_NECO_SUM_TIME_POWER_ON As Short = 14
    Private Const ALM_NECO_SUM_REV_MADE As Short = 15
    Private Const ALM_NECO_SUM_TIME_MADE As Short = 16
    Private Const ALM_NECO_FIN_TEMP As Short = 17
    Private Const ALM_NECO_MOTOR_TEMP As Short = 18
    Private Const ALM_NECO_PHASE As Short = 19
    Private Const ALM_NECO_SPD_CMD As Short = 20
    Private Const ALM_NECO_VDC As Short = 21
    Private Const ALM_NECO_D_CUR As Short = 22
    Private Const ALM_NECO_PQ_NUM As Short = 23
    Private Const ALM_NECO_PUMP_L As Short = 24

    Private Const ALM_NECO_PQ_BOARD_TEMP As Short = 25
    Private Const ALM_NECO_OIL_TEMP As Short = 26
    Private Const ALM_NECO_POWER As Short = 27
    Private Const ALM_NECO_STEP_OUT_ANGLE As Short = 28
    Private Const ALM_NECO_STEP_OUT_FB As Short = 29
    '追加
    Private Const ALM_NECO_RETRY_START As Short = 30
    Private Const ALM_NECO_RETRY_RUN As Short = 31

    ''' <summary>
    ''' The NECOR names reuse indexes 28 to 30, the same positions as ALM_NECO_STEP_OUT_ANGLE,
    ''' ALM_NECO_STEP_OUT_FB and ALM_NECO_RETRY_START, so the label for one index depends on which
    ''' set of names is used.
    ''' </summary>
    Private Const ALM_NECOR_DC_EXCITAITION__SAFETY_TIME As Integer = 28
    Private Const ALM_NECOR_MAINCIRCUIT_CAPACITOR_DEDUCE As Short = 29
    Private Const ALM_NECOR_REGENERATION_RESISTANCE_DEDUCE As Short = 30

    ''' <summary>
    ''' Unlike the SUT totals, this value is one past the last index: the Neo entries run from 0 to
    ''' 31, so 32 is the count.
    ''' </summary>
    Private Const ALM_DATA_TOTAL_NECO As Short = 32

    '--- ECO-i INV  ---
    Private Const ALM_IMS_INV_NUM As Short = 2
    Private Const ALM_IMS_POWER_ON_COUNT As Short = 3
    Private Const ALM_IMS_PF As Short = 4
    Private Const ALM_IMS_QF As Short = 5
    Private Const ALM_IMS_CUR As Short = 6
    Private Const ALM_IMS_SUM_REV_POWER_ON As Short = 7
    Private Const ALM_IMS_SUM_TIME_POWER_ON As Short = 8
    Private Const ALM_IMS_SUM_REV_MADE As Short = 9
    Private Const ALM_IMS_SUM_TIME_MADE As Short = 10
    Private Const ALM_IMS_MOTOR_TEMP As Short = 11
    Private Const ALM_IMS_OPE_FREQ As Short = 12
    Private Const ALM_IMS_CMD_FREQ As Short = 13
    Private Const ALM_IMS_OUT_VOLT As Short = 14
    Private Const ALM_IMS_OUT_KW As Short = 15
    Private Const ALM_IMS_VDC As Short = 16
    Private Const ALM_IMS_TEMP_BRIDGE As Short = 17
    Private Const ALM_IMS_TRQ_CMD As Short = 18
    ''' <summary>
    ''' These entries start at 2 and end at 18, and the total equals the last index, so indexes 2 to
    ''' 18 hold 17 entries; 0 and 1 have no name in this list.
    ''' </summary>
    Private Const ALM_DATA_TOTAL_IMS As Short = 18

    '---   高効率点々滴下機   ---
    Private Const ALM_DPSL_b_cnt As Short = 2
    Private Const ALM_DPSL_count As Short = 3
    Private Const ALM_DPSL_time As Short = 4
    Private Const ALM_DPSL_t_count As Short = 5
    Private Const ALM_DPSL_t_time As Short = 6
    Private Const ALM_DPSL_CurCmdA As Short = 7
    Private Const ALM_DPSL_CurCmdB As Short = 8
    Private Const ALM_DPSL_CurA As Short = 9
    Private Const ALM_DPSL_CurB As Short = 10
    Private Const ALM_DPSL_vdc12V As Short = 11
    Private Const ALM_DPSL_vdc As Short = 12
    Private Const ALM_DPSL_pattern As Short = 13
    Private Const ALM_DPSL_tempAir As Short = 14
    Private Const ALM_DPSL_mode As Short = 15
    ''' <summary>
    ''' Uses the same shape as the ECO-i list, with indexes from 2 to 15 and a total equal to the
    ''' last index. Each entry is one above its COMM_DPSL counterpart; for example, mode is 15 here
    ''' and 14 there.
    ''' </summary>
    Private Const ALM_DATA_TOTAL_DPSL As Short = 15

    '--- AKZ INV
    Private Const ALM_AKZ_NAME As Short = 1
    ''' <summary>
    ''' Each AKZ entry is one above its COMM_ thermistor counterpart: COMM_TH_SYNC 1 becomes
    ''' ALM_AKZ_TH_SYNC 2, and so on up to COMM_COMP_T 12, which becomes ALM_AKZ_COMP_T 13. Indexes
    ''' 14 to 18 have only numbered names.
    ''' </summary>
    Private Const ALM_AKZ_TH_SYNC As Short = 2
    Private Const ALM_AKZ_TH_OUT As Short = 3
    Private Const ALM_AKZ_TH_ROOM As Short = 4
    Private Const ALM_AKZ_TH_IN As Short = 5
    Private Const ALM_AKZ_TH_TSH As Short = 6
    Private Const ALM_AKZ_TH_GYO As Short = 7
    Private Const ALM_AKZ_TH_EV As Short = 8
    Private Const ALM_AKZ_FREQ As Short = 9
    Private Const ALM_AKZ_EV As Short = 10
    Private Const ALM_AKZ_VDC As Short = 11
    Private Const ALM_AKZ_IDC As Short = 12
    Private Const ALM_AKZ_COMP_T As Short = 13
    Private Const ALM_AKZ_14 As Short = 14
    Private Const ALM_AKZ_15 As Short = 15
    Private Const ALM_AKZ_16 As Short = 16
    Private Const ALM_AKZ_17 As Short = 17
    Private Const ALM_AKZ_18 As Short = 18

    ''' <summary>
    ''' The AKZ9 list runs from 1 to 27 and also maps from COMM9 by adding one; for example,
    ''' COMM9_POWER_ON_TIME_H 26 becomes 27 here. Accumulated times are split into L and H slots, so
    ''' each takes two consecutive indexes.
    ''' </summary>
    Private Const ALM_AKZ9_NAME As Short = 1
    Private Const ALM_AKZ9_TH_SYNC As Short = 2
    Private Const ALM_AKZ9_TH_OUT As Short = 3
    Private Const ALM_AKZ9_TH_ROOM As Short = 4
    Private Const ALM_AKZ9_TH_IN As Short = 5
    Private Const ALM_AKZ9_TH_RSV As Short = 6
    Private Const ALM_AKZ9_TH_TSH As Short = 7
    Private Const ALM_AKZ9_TH_GYO As Short = 8
    Private Const ALM_AKZ9_TH_EV As Short = 9
    Private Const ALM_AKZ9_TH_FIN As Short = 10
    Private Const ALM_AKZ9_TH_BOX As Short = 11
    Private Const ALM_AKZ9_FREQ As Short = 12
    Private Const ALM_AKZ9_EV As Short = 13
    Private Const ALM_AKZ9_HGB As Short = 14
    Private Const ALM_AKZ9_FAN As Short = 15
    Private Const ALM_AKZ9_VDC As Short = 16
    Private Const ALM_AKZ9_IDC As Short = 17
    Private Const ALM_AKZ9_ALM_TCOUNT As Short = 18
    Private Const ALM_AKZ9_POWER_ON_TCOUNT As Short = 19
    Private Const ALM_AKZ9_COMP_ON_TTIME_L As Short = 20
    Private Const ALM_AKZ9_COMP_ON_TTIME_H As Short = 21
    Private Const ALM_AKZ9_PUMP_ON_TTIME_L As Short = 22
    Private Const ALM_AKZ9_PUMP_ON_TTIME_H As Short = 23
    Private Const ALM_AKZ9_POWER_ON_TTIME_L As Short = 24
    Private Const ALM_AKZ9_POWER_ON_TTIME_H As Short = 25
    Private Const ALM_AKZ9_POWER_ON_TIME_L As Short = 26
    Private Const ALM_AKZ9_POWER_ON_TIME_H As Short = 27
    ''' <summary>
    ''' At 34 this is above the last AKZ9 index of 27 and equal to the last VLC AKZ index,
    ''' ALM_VLC_AKZ_WARN_TIME_D.
    ''' </summary>
    Private Const ALM_INFO_TOTAL As Short = 34

    ''' <summary>
    ''' The VLC AKZ list runs from 1 to 34. Unlike AKZ9, its accumulated times take three slots
    ''' each, suffixed M, H and D, and the power-on time takes S, M and H.
    ''' </summary>
    Private Const ALM_VLC_AKZ_NAME As Short = 1
    Private Const ALM_VLC_AKZ_TH_SYNC As Short = 2
    Private Const ALM_VLC_AKZ_TH_OUT As Short = 3
    Private Const ALM_VLC_AKZ_TH_ROOM As Short = 4
    Private Const ALM_VLC_AKZ_TH_IN As Short = 5
    Private Const ALM_VLC_AKZ_TH_RSV As Short = 6
    Private Const ALM_VLC_AKZ_TH_TSH As Short = 7
    Private Const ALM_VLC_AKZ_TH_GYO As Short = 8
    Private Const ALM_VLC_AKZ_TH_EV As Short = 9
    Private Const ALM_VLC_AKZ_TH_FIN As Short = 10
    Private Const ALM_VLC_AKZ_TH_BOX As Short = 11
    Private Const ALM_VLC_AKZ_FREQ As Short = 12
    Private Const ALM_VLC_AKZ_EV As Short = 13
    Private Const ALM_VLC_AKZ_HGB As Short = 14
    Private Const ALM_VLC_AKZ_FAN As Short = 15
    Private Const ALM_VLC_AKZ_VDC As Short = 16
    Private Const ALM_VLC_AKZ_IDC As Short = 17
    Private Const ALM_VLC_AKZ_ALM_TCOUNT As Short = 18
    Private Const ALM_VLC_AKZ_POWER_ON_TCOUNT As Short = 19
    Private Const ALM_VLC_AKZ_COMP_ON_TTIME_M As Short = 20
    Private Const ALM_VLC_AKZ_COMP_ON_TTIME_H As Short = 21
    Private Const ALM_VLC_AKZ_COMP_ON_TTIME_D As Short = 22
    Private Const ALM_VLC_AKZ_PUMP_ON_TTIME_M As Short = 23
    Private Const ALM_VLC_AKZ_PUMP_ON_TTIME_H As Short = 24
    Private Const ALM_VLC_AKZ_PUMP_ON_TTIME_D As Short = 25
    Private Const ALM_VLC_AKZ_POWER_ON_TTIME_M As Short = 26
    Private Const ALM_VLC_AKZ_POWER_ON_TTIME_H As Short = 27
    Private Const ALM_VLC_AKZ_POWER_ON_TTIME_D As Short = 28
    Private Const ALM_VLC_AKZ_POWER_ON_TIME_S As Short = 29
    Private Const ALM_VLC_AKZ_POWER_ON_TIME_M As Short = 30
    Private Const ALM_VLC_AKZ_POWER_ON_TIME_H As Short = 31
    ''' <summary>
    ''' ALARM_TYPE and WARN_TIME_M share index 32, so both names address the same slot.
    ''' </summary>
    Private Const ALM_VLC_AKZ_ALARM_TYPE As Short = 32
    Private Const ALM_VLC_AKZ_WARN_TIME_M As Short = 32
    Private Const ALM_VLC_AKZ_WARN_TIME_H As Short = 33
    Private Const ALM_VLC_AKZ_WARN_TIME_D As Short = 34

    ''' <summary>
    ''' Because entries start at 1, these totals equal the entry counts: 31 ends at POWER_ON_TIME_H,
    ''' and 32 also takes in the shared slot at index 32.
    ''' </summary>
    Private Const ALM_VLC_INFO_TOTAL_9 As Short = 31
    Private Const ALM_VLC_INFO_TOTAL_10 As Short = 32

    '-----  AKZ Warning --------------
    Private Const WARN_VLC_INFO_TOTAL As Short = 34
    ''' <summary>
    ''' The warning times extend the AKZ9 list past POWER_ON_TIME_H (27), and each is one above its
    ''' COMM9_WARN counterpart (27 and 28). WARN_TOTAL_AKZ9 is the last of them, 29.
    ''' </summary>
    Private Const WARN_AKZ9_WARNING_TTIME_L As Short = 28
    Private Const WARN_AKZ9_WARNING_TTIME_H As Short = 29
    Private Const WARN_TOTAL_AKZ9 As Short = 29
    '-------------------------------

    '   -- Present DATA --
    Private Const COL_PRE_NAME As Short = 0
    ''' <summary>
    ''' The present-data grid uses two columns, with the name at 0 and the value at 1.
    ''' </summary>
    Private Const COL_PRE_DATA As Short = 1

    '   menu
    Private Const PRE_POWER_ON_COUNT As Short = 1
    Private Const PRE_SUM_REV_MADE As Short = 2
    Private Const PRE_SUM_TIME_MADE As Short = 3
    Private Const PRE_PROGRAM_ID As Short = 4
    Private Const PRE_PROGRAM_VERSION As Short = 5
    Private Const PRE_CHECK_SUM As Short = 6
    Private Const PRE_PARAMETER_NUMBER As Short = 7
    Private Const PRE_DATE As Short = 8
    Private Const PRE_TIME As Short = 9
    Private Const PRE_TOTAL As Short = 9
    '-------------------------------
    '-------------------------------
    '   SUT, Main Circuit, NeoR
    '-------------------------------
    Private Const COMM_ALARM_NUM As Short = 0
    ''' <summary>
    ''' Several names share one slot: 0 is used by ALARM_NUM and POWER_ON_COUNT, 5 by KAISEI_LOAD
    ''' and W_CUR, 6 by CUR and Q_CUR, 9 by PF and V_CUR, and 11 by CUR_CMD and Q_CUR_CMD. The total
    ''' of 11 is the last index, so this list has 12 slots.
    ''' </summary>
    Private Const COMM_POWER_ON_COUNT As Short = 0
    Private Const COMM_SUM_REV_POWER_ON As Short = 1
    Private Const COMM_SUM_TIME_POWER_ON As Short = 2
    Private Const COMM_SUM_REV_MADE As Short = 3
    Private Const COMM_SUM_TIME_MADE As Short = 4
    Private Const COMM_KAISEI_LOAD As Short = 5
    Private Const COMM_W_CUR As Short = 5
    Private Const COMM_CUR As Short = 6
    Private Const COMM_Q_CUR As Short = 6
    Private Const COMM_FIN_TEMP As Short = 7
    Private Const COMM_MOTOR_TEMP As Short = 8
    Private Const COMM_PF As Short = 9
    Private Const COMM_V_CUR As Short = 9
    Private Const COMM_QF As Short = 10
    Private Const COMM_CUR_CMD As Short = 11
    Private Const COMM_Q_CUR_CMD As Short = 11
    Private Const COMM_DATA_TOTAL_SUT As Short = 11

    ''' <summary>
    ''' Main circuit slots continue the SUT list from 12 to 23, with PqNum and PumpL both at 21; a
    ''' loop from 0 to COMM_DATA_TOTAL_MC_SUT covers 24 slots.
    ''' </summary>
    Private Const COMM_MC_b_cnt As Short = 12
    Private Const COMM_MC_spdCmd As Short = 13
    Private Const COMM_MC_Vdc As Short = 14
    Private Const COMM_MC_phase As Short = 15
    Private Const COMM_MC_curQcmd As Short = 16
    Private Const COMM_MC_curD As Short = 17
    Private Const COMM_MC_curQ As Short = 18
    Private Const COMM_MC_curU As Short = 19
    Private Const COMM_MC_curV As Short = 20
    Private Const COMM_MC_PqNum As Short = 21
    Private Const COMM_MC_PumpL As Short = 21


    Private Const COMM_MC_MAINCIRCUIT_CAPACITOR_DEDUCE As Short = 22
    Private Const COMM_MC_REGENERATION_RESISTANCE_DEDUCE As Short = 23
    Private Const COMM_DATA_TOTAL_MC_SUT As Short = 23

    '-------------------------------
    '   Neo, Neo R
    '-------------------------------
    Private Const COMM_NECO_ALARM_NUM As Short = 0
    ''' <summary>
    ''' Neo slots also share values, at 0, 21, 25 and 26, and the NECOR names reuse 25 to 27.
    ''' Indexes 0 to COMM_DATA_TOTAL_NECO therefore give 28 slots.
    ''' </summary>
    Private Const COMM_NECO_POWER_ON_COUNT As Short = 0
    Private Const COMM_NECO_SUM_REV_POWER_ON As Short = 1
    Private Const COMM_NECO_SUM_TIME_POWER_ON As Short = 2
    Private Const COMM_NECO_SUM_REV_MADE As Short = 3
    Private Const COMM_NECO_SUM_TIME_MADE As Short = 4
    Private Const COMM_NECO_KAISEI_LOAD As Short = 5
    Private Const COMM_NECO_CUR As Short = 6
    Private Const COMM_NECO_FIN_TEMP As Short = 7
    Private Const COMM_NECO_MOTOR_TEMP As Short = 8
    Private Const COMM_NECO_PF As Short = 9
    Private Const COMM_NECO_QF As Short = 10
    Private Const COMM_NECO_CUR_CMD As Short = 11
    Private Const COMM_NECO_b_cnt As Short = 12
    Private Const COMM_NECO_spdCmd As Short = 13
    Private Const COMM_NECO_Vdc As Short = 14
    Private Const COMM_NECO_phase As Short = 15
    Private Const COMM_NECO_curQcmd As Short = 16
    Private Const COMM_NECO_curD As Short = 17
    Private Const COMM_NECO_curQ As Short = 18
    Private Const COMM_NECO_curU As Short = 19
    Private Const COMM_NECO_curV As Short = 20
    Private Const COMM_NECO_PqNum As Short = 21
    Private Const COMM_NECO_PumpL As Short = 21
    Private Const COMM_NECO_PQ_BOARD_TEMP As Short = 22
    Private Const COMM_NECO_OIL_TEMP As Short = 23
    Private Const COMM_NECO_POWER_TEMP As Short = 24
    Private Const COMM_NECO_STEP_OUT_ANGLE As Short = 25
    Private Const COMM_NECO_STEP_OUT_FB As Short = 25
    Private Const COMM_NECO_RETRY_START As Short = 26
    Private Const COMM_NECO_RETRY_RUN As Short = 26

    Private Const COMM_NECOR_DC_EXCITAITION__SAFETY_TIME As Integer = 25
    Private Const COMM_NECOR_MAINCIRCUIT_CAPACITOR_DEDUCE As Short = 26
    Private Const COMM_NECOR_REGENERATION_RESISTANCE_DEDUCE As Short = 27

    Private Const COMM_DATA_TOTAL_NECO As Short = 27
    '-------------------------------
    '   ECO-i Inverter
    '-------------------------------
    Private Const COMM_IMS_ALARM As Short = 0
    ''' <summary>
    ''' ECO-i slots are not contiguous: 5, 7 and 11 have no name. The ALM_IMS order has no fixed
    ''' offset from this one; PF is slot 9 here but row 4 there, while CUR is 6 in both.
    ''' </summary>
    Private Const COMM_IMS_SUM_REV_POWER_ON As Short = 1
    Private Const COMM_IMS_SUM_TIME_POWER_ON As Short = 2
    Private Const COMM_IMS_SUM_REV_MADE As Short = 3
    Private Const COMM_IMS_SUM_TIME_MADE As Short = 4
    Private Const COMM_IMS_CUR As Short = 6
    Private Const COMM_IMS_MOTOR_TEMP As Short = 8
    Private Const COMM_IMS_PF As Short = 9
    Private Const COMM_IMS_QF As Short = 10
    Private Const COMM_IMS_POWER_ON_COUNT As Short = 12
    Private Const COMM_IMS_OPE_FREQ As Short = 13
    Private Const COMM_IMS_CMD_FREQ As Short = 14
    Private Const COMM_IMS_OUT_VOLT As Short = 15
    Private Const COMM_IMS_OUT_KW As Short = 16
    Private Const COMM_IMS_VDC As Short = 17
    Private Const COMM_IMS_INV_NAME As Short = 18
    Private Const COMM_IMS_TEMP_BRIDGE As Short = 19
    Private Const COMM_IMS_TRQ_CMD As Short = 20
    Private Const COMM_DATA_TOTAL_IMS As Short = 20
    '-------------------------------
    '   DPSL
    '-------------------------------
    Private Const COMM_DPSL_name As Short = 0
    Private Const COMM_DPSL_b_cnt As Short = 1
    Private Const COMM_DPSL_count As Short = 2
    Private Const COMM_DPSL_time As Short = 3
    Private Const COMM_DPSL_t_count As Short = 4
    Private Const COMM_DPSL_t_time As Short = 5
    Private Const COMM_DPSL_CurCmdA As Short = 6
    Private Const COMM_DPSL_CurCmdB As Short = 7
    Private Const COMM_DPSL_CurA As Short = 8
    Private Const COMM_DPSL_CurB As Short = 9
    Private Const COMM_DPSL_vdc12V As Short = 10
    Private Const COMM_DPSL_vdc As Short = 11
    Private Const COMM_DPSL_pattern As Short = 12
    Private Const COMM_DPSL_tempAir As Short = 13
    Private Const COMM_DPSL_mode As Short = 14
    Private Const COMM_DATA_TOTAL_DPSL As Short = 14
    '-------------------------------
    '   Economizer
    '-------------------------------
    Private Const COMM_ECO_SUM_TIME_MADE As Short = 3
    Private Const COMM_ECO_TEMP As Short = 4
    Private Const COMM_ECO_QF As Short = 5
    Private Const COMM_ECO_PHASE As Short = 6

    Private Const COMM_DATA_TOTAL_ECO As Short = 2
    Private Const COMM_DATA_TOTAL_ECO2 As Short = 6

    '-------------------------------
    '-- Thermistor --  SNB / SNB2
    '-------------------------------
    Private Const COMM_TH_SYNC As Short = 1
    Private Const COMM_TH_OUT As Short = 2
    Private Const COMM_TH_ROOM As Short = 3
    Private Const COMM_TH_IN As Short = 4
    Private Const COMM_TH_TSH As Short = 5
    Private Const COMM_TH_GYO As Short = 6
    Private Const COMM_TH_EV As Short = 7
    Private Const COMM_FREQ As Short = 8
    Private Const COMM_EV As Short = 9
    Private Const COMM_VDC As Short = 10
    Private Const COMM_IDC As Short = 11
    Private Const COMM_COMP_T As Short = 12
    ''' <summary>
    ''' Equals the last thermistor slot, so slots 1 to 12 give 12 values.
    ''' </summary>
    Private Const COMM_DATA_TOTAL_AKZ As Short = 12

    ''' <summary>
    ''' The COMM9 list inserts RSV, FIN and BOX readings into the thermistor series, so a name such
    ''' as TH_TSH moves from 5 in the older list to 6 here.
    ''' </summary>
    Private Const COMM9_TH_SYNC As Short = 1
    Private Const COMM9_TH_OUT As Short = 2
    Private Const COMM9_TH_ROOM As Short = 3
    Private Const COMM9_TH_IN As Short = 4
    Private Const COMM9_TH_RSV As Short = 5
    Private Const COMM9_TH_TSH As Short = 6
    Private Const COMM9_TH_GYO As Short = 7
    Private Const COMM9_TH_EV As Short = 8
    Private Const COMM9_TH_FIN As Short = 9
    Private Const COMM9_TH_BOX As Short = 10
    Private Const COMM9_FREQ As Short = 11
    Private Const COMM9_EV As Short = 12
    Private Const COMM9_HGB As Short = 13
    Private Const COMM9_FAN As Short = 14
    Private Const COMM9_VDC As Short = 15
    Private Const COMM9_IDC As Short = 16
    Private Const COMM9_ALM_TCOUNT As Short = 17
    Private Const COMM9_POWER_ON_TCOUNT As Short = 18
    Private Const COMM9_COMP_ON_TTIME_L As Short = 19
    Private Const COMM9_COMP_ON_TTIME_H As Short = 20
    Private Const COMM9_PUMP_ON_TTIME_L As Short = 21
    Private Const COMM9_PUMP_ON_TTIME_H As Short = 22
    Private Const COMM9_POWER_ON_TTIME_L As Short = 23
    Private Const COMM9_POWER_ON_TTIME_H As Short = 24
    Private Const COMM9_POWER_ON_TIME_L As Short = 25
    Private Const COMM9_POWER_ON_TIME_H As Short = 26
    Private Const COMM_DATA_TOTAL_AKZ9 As Short = 26

    '-- Warning --
    Private Const COMM9_WARN_TIME_L As Short = 27
    Private Const COMM9_WARN_TIME_H As Short = 28
    Private Const COMM_DATA_TOTAL_AKZ9_WARN As Short = 28
    '---------------

    Private Const COMM_DATA_TOTAL_AKZ10 As Short = 26
    '-- Warning --
    Private Const COMM_DATA_TOTAL_AKZ10_WARN As Short = 28
    '-------------

    '   menu
    Private Const ECO_REV_HISTORY2 As Short = &H1324 '4900
    ''' <summary>
    ''' These three slots map to PRE rows out of order; for example, COMM_PRE_POWER_ON_COUNT is slot
    ''' 2, but PRE_POWER_ON_COUNT is row 1.
    ''' </summary>
    Private Const COMM_PRE_SUM_REV_POWER_ON As Short = 0
    Private Const COMM_PRE_SUM_TIME_POWER_ON As Short = 1
    Private Const COMM_PRE_POWER_ON_COUNT As Short = 2
    Private Const COMM_PRE_DATA_TOTAL As Short = 2
    ''' <summary>
    ''' Display texts: one for a slot with no value and one for a normal state.
    ''' </summary>
    Private Const STR_NO_DATA As String = "No Data"
    Private Const STR_SYSTEM_NORMAL As String = "Normal"
    '-------------------------------
    '   ADR
    '-------------------------------
    Private Const AUTO_ADR_CYCLE As Short = 1000
    Private Const AUTO_ADR_ALARM_NAME As Short = 1001
    Private Const AUTO_ADR_B_CN As Short = 1002
    Private Const AUTO_ADR_MEA_DATA_TOP As Short = 1003
    Private Const AUTO_ADR_A_REV As Short = 1004
    Private Const AUTO_ADR_A_TIME As Short = 1005

    Private Const AUTO_ADR_DATA_NAME1 As Short = 1008
    Private Const AUTO_ADR_DATA_NAME2 As Short = 1009
    Private Const AUTO_ADR_DATA_NAME3 As Short = 1010
    Private Const AUTO_ADR_DATA_NAME4 As Short = 1011
    Private Const INJ_AUTO_ADR_PMAX As Short = 1012
    Private Const INJ_AUTO_ADR_QMAX As Short = 1013

    ''' <summary>
    ''' 1024 words, which at ALM_MEA_BLOCK_SIZE of 128 is 8 blocks.
    ''' </summary>
    Private Const FLASH_SIZE_WD As Short = &H400 '1024

    ''' <summary>
    ''' The values 250, 250, 500 and 750 are 1, 1, 2 and 3 times 250, which matches the starting
    ''' offsets of the second, third and fourth groups of 250.
    ''' </summary>
    Private Const MEA_DATA_TOTAL As Short = 250
    Private Const MEA_DATA_TOTAL2 As Short = 250
    Private Const MEA_DATA_TOTAL3 As Short = 500
    Private Const MEA_DATA_TOTAL4 As Short = 750

    ''' <summary>
    ''' Per-group counts are 6 for SUT and NECO and 7 for INJ.
    ''' </summary>
    Private Const MEA_DATA_NUM_SUT As Short = 6
    Private Const MEA_DATA_NUM_INJ As Short = 7
    Private Const MEA_DATA_NUM_NECO As Short = 6
    '-------------------------------------------------------
    Private Const ALM_MEA_BLOCK_SIZE As Short = &H80
    '-------------------------------------------------------

    Private Const DRIVE_INFO_FLASH_SIZE_WD As Short = &H1800 '6144

    ''' <summary>
    ''' 1536 is six units of 256, and DRIVE_INFO_FLASH_SIZE_WD is four times this (4 × 1536 = 6144),
    ''' the same four as DRIVE_INFO_NUM.
    ''' </summary>
    Private Const DRIVE_INFO_DATA_TOTAL As Integer = &H600 '1536
    ''' <summary>
    ''' UNIT to UNIT4 are 256, 256, 512 and 768, the same 1, 1, 2, 3 pattern as the MEA_DATA_TOTAL
    ''' constants but in steps of 256.
    ''' </summary>
    Private Const DRIVE_INFO_DATA_UNIT As Integer = &H100  '256
    Private Const DRIVE_INFO_DATA_UNIT2 As Integer = &H100  '256
    Private Const DRIVE_INFO_DATA_UNIT3 As Integer = &H200  
    Private Const DRIVE_INFO_DATA_UNIT4 As Integer = &H300 

    ''' <summary>
    ''' 6144 words at 128 per block is 48 blocks.
    ''' </summary>
    Private Const DRIVE_INFO_BLOCK_SIZE As Short = &H80

    Private Const DRIVE_INFO_NUM As Short = 4
    Private Const DRIVE_INFO_WD_UNIT As Short = 4

    ''' <summary>
    ''' Two selector values, 0 and 1, for the EHU variants.
    ''' </summary>
    Private Const EHU_40 As Short = 0
    Private Const EHU_R40 As Short = 1

    Private Const FILE_EXCEL As Short = 1

    ''' <summary>
    ''' These rank-2 arrays are declared without bounds, so each is Nothing until ReDim sizes it,
    ''' and indexing one earlier throws NullReferenceException. ReDim Preserve can change only the
    ''' last dimension of these arrays.
    ''' </summary>
    Private iFlashBuf(,) As Integer
    Private lMeaData(,) As Integer
    Private sDataName(,) As String
    Private lAryTime(,) As Integer
    ''' <summary>
    ''' Integer fields rather than constants, so they hold 0 until assigned, unlike the fixed
    ''' per-group values around them.
    ''' </summary>
    Private MEA_DATA_NUM As Integer
    Private MEA_SETTING_MAX As Integer

    ''' <summary>
    ''' Has the same unsized two-dimensional form as the buffers above, with the same need for ReDim
    ''' before any use.
    ''' </summary>
    Private sMeaSetting(,) As String
    ''' <summary>
    ''' Settings maxima per group are 4 for SUT and NECO and 6 for INJ.
    ''' </summary>
    Private Const MEA_SETTING_SUT_MAX As Short = 4
    Private Const MEA_SETTING_INJ_MAX As Short = 6
    Private Const MEA_SETTING_NECO_MAX As Short = 4

    'シート名追加
    Private Const ALM_HIS_NUM_EXT As Short = 25
    ''' <summary>
    ''' Sheet name for alarm data in the Excel workbook.
    ''' </summary>
    Private Const EXCEL_SHEET_ALARM As String = "Alarm"
    ''' <summary>
    ''' A typed reference to an Excel worksheet through the interop assembly. It is a COM object, so
    ''' while this field holds it the worksheet stays bound to the running Excel process, and it is
    ''' Nothing until assigned.
    ''' </summary>
    Private gExl As Excel.Worksheet
    '---日付の表示を欧米式にする

    '---------表示切り替え用のデータ数
    Private iCommDataTotal As Short
    Private msFileOpenCurDir As String


    Private mdPumpCapaL As Double '2.9.6 pumpcapaL通知対応
    Private mdPumpCapaH As Double '2.9.6 pumpcapaL通知対応

End Class
