''' <summary>
''' Holds four fixed tables of device data items (monitor values, parameters, PQ parameters and
''' alarm history) as tab-separated text and turns them into a lookup indexed by item ID. The
''' constructor asks getMap for each table in MAP_NUM order, splits it into rows and fields, and
''' stores each row's field array in mtPara at the slot given by its first field. getStrs reads that
''' shared array back by ID, so it returns rows only for an instance that has finished construction.
''' getNum2MapNum works only on numeric ranges and tells which table an ID falls into, without
''' touching mtPara. Field positions within a row follow DATA_NUM.
''' </summary>
Public Class clsIEMapSutInj


    ''' <summary>
    ''' Zero-based field positions inside one tab-separated row, in the order used by every row of
    ''' the four tables. TOTAL is 9, the number of fields per row. Index a getStrs result with
    ''' these; for example, getStrs(3)(DATA_NUM.Unit) gives the unit text of the row with ID 3.
    ''' </summary>
    Public Enum DATA_NUM
        ''' <summary>
        ''' Row key. The constructor converts it with CInt and uses it as the mtPara index, so it
        ''' must be a whole number from 0 to 1000. In every shown row it holds the same text as
        ''' PNadr.
        ''' </summary>
        ID
        ''' <summary>
        ''' Text such as "100-2-1", kept as a string and never parsed here.
        ''' </summary>
        EIPadr
        PNadr
        ''' <summary>
        ''' Text such as "0x3100-1", also kept as a plain string.
        ''' </summary>
        CATadr
        ''' <summary>
        ''' "R" for every monitor and alarm row and "R/W" for every row of both parameter tables.
        ''' </summary>
        Access
        ''' <summary>
        ''' Japanese item name. The English name sits at NameEN, and some English names end with a
        ''' space, which is stored as is.
        ''' </summary>
        NameJp
        ''' <summary>
        ''' "2" in every shown row. It stays a string, as all fields do.
        ''' </summary>
        ByteNum
        ''' <summary>
        ''' Unit text, or "-" where the item has none. The row with ID 11 holds a description of its
        ''' values here rather than a unit.
        ''' </summary>
        Unit
        NameEN
        TOTAL
    End Enum

    ''' <summary>
    ''' Identifies the four tables. The constructor walks 0 to TOTAL - 1 (0 to 3) through getMap,
    ''' and getNum2MapNum returns one of these or -1. TOTAL (4) is a count, not a table, so getMap
    ''' returns Nothing for it.
    ''' </summary>
    Public Enum MAP_NUM
        MONITOR
        PARAMETER
        PQ_PARA
        ALARM
        TOTAL
    End Enum

    ''' <summary>
    ''' Lookup filled by the constructor, with slots 0 to 1000 (1001 elements); slot n holds the
    ''' split fields of the row whose ID is n. Slots with no row keep a Nothing sStrs, for example
    ''' 0, 19 to 200, 306 to 310 and 911 to 1000. A row ID above 1000 would make the constructor
    ''' throw IndexOutOfRangeException, and a duplicate ID would overwrite the earlier row.
    ''' </summary>
    Private mtPara(1000) As typAry

    ''' <summary>
    ''' Wraps one row's field array so mtPara can be a plain array of rows. Because it is a
    ''' structure, each element exists from the start with sStrs set to Nothing.
    ''' </summary>
    Public Structure typAry
        Public sStrs() As String
    End Structure
    '-----------------------------------
    ' コマンドリスト
    '-----------------------------------
    Public Const FB_MAP_MONITOR As String = _
        "1" & vbTab & "100-2-1" & vbTab & "1" & vbTab & "0x3100-1" & vbTab & "R" & vbTab & "現在アラーム/ワーニング番号" & vbTab & "2" & vbTab & "-" & vbTab & "Alarm /Warning" & vbNewLine & _
        "2" & vbTab & "100-2-2" & vbTab & "2" & vbTab & "0x3100-2" & vbTab & "R" & vbTab & "接点入出力状態(入力：上位8bit)" & vbTab & "2" & vbTab & "-" & vbTab & "Digital I/O signal status(Input: Upper 8bit) " & vbNewLine & _
        "3" & vbTab & "100-2-3" & vbTab & "3" & vbTab & "0x3100-3" & vbTab & "R" & vbTab & "現在圧力" & vbTab & "2" & vbTab & "0.01MPa(0.1bar)" & vbTab & "Pressure monitor " & vbNewLine & _
        "4" & vbTab & "100-2-4" & vbTab & "4" & vbTab & "0x3100-4" & vbTab & "R" & vbTab & "実流量" & vbTab & "2" & vbTab & "0.1L/min" & vbTab & "Actual flow rate" & vbNewLine & _
        "5" & vbTab & "100-2-5" & vbTab & "5" & vbTab & "0x3100-5" & vbTab & "R" & vbTab & "実回転数" & vbTab & "2" & vbTab & "min-1" & vbTab & "Actual rotation speed" & vbNewLine & _
        "6" & vbTab & "100-2-6" & vbTab & "6" & vbTab & "0x3100-6" & vbTab & "R" & vbTab & "圧力指令値(圧力目標値)" & vbTab & "2" & vbTab & "0.01MPa(0.1bar)" & vbTab & "Pressure command value " & vbNewLine & _
        "7" & vbTab & "100-2-7" & vbTab & "7" & vbTab & "0x3100-7" & vbTab & "R" & vbTab & "流量指令値(回転数目標値)" & vbTab & "2" & vbTab & "min-1" & vbTab & "Flow rate command value " & vbNewLine & _
        "8" & vbTab & "100-2-8" & vbTab & "8" & vbTab & "0x3100-8" & vbTab & "R" & vbTab & "モータサーモ温度" & vbTab & "2" & vbTab & "0.1deg." & vbTab & "motor thermo temperature" & vbNewLine & _
        "9" & vbTab & "100-2-9" & vbTab & "9" & vbTab & "0x3100-9" & vbTab & "R" & vbTab & "フィンサーモ温度" & vbTab & "2" & vbTab & "0.1deg." & vbTab & "Fin thermo temperature" & vbNewLine & _
        "10" & vbTab & "100-2-10" & vbTab & "10" & vbTab & "0x3100-10" & vbTab & "R" & vbTab & "主回路DC電圧" & vbTab & "2" & vbTab & "0.1V" & vbTab & "Voltage of main circuit DC" & vbNewLine & _
        "11" & vbTab & "100-2-11" & vbTab & "11" & vbTab & "0x3100-11" & vbTab & "R" & vbTab & "PQ選択番号(上位8bit)&運転状態" & vbTab & "2" & vbTab & "0:合流 1:分流" & vbTab & "PQ number(Upper 8bit) & Operating status" & vbNewLine & _
        "12" & vbTab & "100-2-12" & vbTab & "12" & vbTab & "0x3100-12" & vbTab & "R" & vbTab & "回生負荷率(回生負荷積算率)" & vbTab & "2" & vbTab & "0.001" & vbTab & "Regenerative load ratio" & vbNewLine & _
        "13" & vbTab & "100-2-13" & vbTab & "13" & vbTab & "0x3100-13" & vbTab & "R" & vbTab & "モータ負荷積算率" & vbTab & "2" & vbTab & "0.001" & vbTab & "Motor load ratio" & vbNewLine & _
        "14" & vbTab & "100-2-14" & vbTab & "14" & vbTab & "0x3100-14" & vbTab & "R" & vbTab & "コントローラ負荷積算率" & vbTab & "2" & vbTab & "0.001" & vbTab & "Controller load ratio" & vbNewLine & _
        "15" & vbTab & "100-2-15" & vbTab & "15" & vbTab & "0x3100-15" & vbTab & "R" & vbTab & "圧力積算値電子サーマル(圧力負荷積算率)" & vbTab & "2" & vbTab & "0.001" & vbTab & "Pressure load factor" & vbNewLine & _
        "16" & vbTab & "100-2-16" & vbTab & "16" & vbTab & "0x3100-16" & vbTab & "R" & vbTab & "馬力積算値電子サーマル(馬力負荷積算率）" & vbTab & "2" & vbTab & "0.001" & vbTab & "Horsepower load factor" & vbNewLine & _
        "17" & vbTab & "100-2-17" & vbTab & "17" & vbTab & "0x3100-17" & vbTab & "R" & vbTab & "消費電力" & vbTab & "2" & vbTab & "0.1kW" & vbTab & "Power consumption" & vbNewLine & _
        "18" & vbTab & "100-2-18" & vbTab & "18" & vbTab & "0x3100-18" & vbTab & "R" & vbTab & "モータ平均電流" & vbTab & "2" & vbTab & "0.1Arms" & vbTab & "Effect of current of motor" & vbNewLine

    ''' <summary>
    ''' Parameter table with IDs 201 to 241 and no gaps, in the same nine-field layout as the
    ''' monitor table with IDs 1 to 18. Like every table here, each row, including the last, ends in
    ''' vbNewLine. The constructor drops the last element after splitting, so that trailing line
    ''' break must stay or the final row would be lost.
    ''' </summary>
    Public Const FB_MAP_PARA As String = _
        "201" & vbTab & "101-2-1" & vbTab & "201" & vbTab & "0x2101-1" & vbTab & "R/W" & vbTab & "P00: 発停信号切換" & vbTab & "2" & vbTab & "-" & vbTab & "P00: Start/stop signal switching" & vbNewLine & _
        "202" & vbTab & "101-2-2" & vbTab & "202" & vbTab & "0x2101-2" & vbTab & "R/W" & vbTab & "P01: （システム予約）" & vbTab & "2" & vbTab & "-" & vbTab & "P01: (System reserved)" & vbNewLine & _
        "203" & vbTab & "101-2-3" & vbTab & "203" & vbTab & "0x2101-3" & vbTab & "R/W" & vbTab & "P02: （システム予約）" & vbTab & "2" & vbTab & "-" & vbTab & "P02: (System reserved)" & vbNewLine & _
        "204" & vbTab & "101-2-4" & vbTab & "204" & vbTab & "0x2101-4" & vbTab & "R/W" & vbTab & "P03: 回生時負荷指令率" & vbTab & "2" & vbTab & "%" & vbTab & "P03: Regenerative load command ratio" & vbNewLine & _
        "205" & vbTab & "101-2-5" & vbTab & "205" & vbTab & "0x2101-5" & vbTab & "R/W" & vbTab & "P04: 設定項目出荷状態復帰" & vbTab & "2" & vbTab & "-" & vbTab & "P04: Initialize" & vbNewLine & _
        "206" & vbTab & "101-2-6" & vbTab & "206" & vbTab & "0x2101-6" & vbTab & "R/W" & vbTab & "P05: 入力指令電圧スケーリング値" & vbTab & "2" & vbTab & "0.01V" & vbTab & "P05: Input command voltage scaling value" & vbNewLine & _
        "207" & vbTab & "101-2-7" & vbTab & "207" & vbTab & "0x2101-7" & vbTab & "R/W" & vbTab & "P06: 圧力指令スケーリング値" & vbTab & "2" & vbTab & "0.1MPa(bar)" & vbTab & "P06: Pressure command scaling value" & vbNewLine & _
        "208" & vbTab & "101-2-8" & vbTab & "208" & vbTab & "0x2101-8" & vbTab & "R/W" & vbTab & "P07: 流量指令スケーリング値" & vbTab & "2" & vbTab & "min-1" & vbTab & "P07: Flow rate command scaling value" & vbNewLine & _
        "209" & vbTab & "101-2-9" & vbTab & "209" & vbTab & "0x2101-9" & vbTab & "R/W" & vbTab & "P08: 圧力立ち上げゲイン" & vbTab & "2" & vbTab & "-" & vbTab & "P08: Pressure rising gain" & vbNewLine & _
        "210" & vbTab & "101-2-10" & vbTab & "210" & vbTab & "0x2101-10" & vbTab & "R/W" & vbTab & "P09: 圧力立ち下げゲイン" & vbTab & "2" & vbTab & "-" & vbTab & "P09: Pressure falling gain" & vbNewLine & _
        "211" & vbTab & "101-2-11" & vbTab & "211" & vbTab & "0x2101-11" & vbTab & "R/W" & vbTab & "P10: 流量立ち上げゲイン" & vbTab & "2" & vbTab & "-" & vbTab & "P10: Flow rate rising gain" & vbNewLine & _
        "212" & vbTab & "101-2-12" & vbTab & "212" & vbTab & "0x2101-12" & vbTab & "R/W" & vbTab & "P11: 流量立ち下げゲイン" & vbTab & "2" & vbTab & "-" & vbTab & "P11: Flow rate falling gain" & vbNewLine & _
        "213" & vbTab & "101-2-13" & vbTab & "213" & vbTab & "0x2101-13" & vbTab & "R/W" & vbTab & "P12: サージ圧検出レベル" & vbTab & "2" & vbTab & "-" & vbTab & "P12: Surge pressure detection level" & vbNewLine & _
        "214" & vbTab & "101-2-14" & vbTab & "214" & vbTab & "0x2101-14" & vbTab & "R/W" & vbTab & "P13: サージ圧低減ゲイン" & vbTab & "2" & vbTab & "-" & vbTab & "P13: Surge pressure reduction gain" & vbNewLine & _
        "215" & vbTab & "101-2-15" & vbTab & "215" & vbTab & "0x2101-15" & vbTab & "R/W" & vbTab & "P14: 遅れ時間設定" & vbTab & "2" & vbTab & "ms" & vbTab & "P14: Delay time setting" & vbNewLine & _
        "216" & vbTab & "101-2-16" & vbTab & "216" & vbTab & "0x2101-16" & vbTab & "R/W" & vbTab & "P15: バイアス圧力" & vbTab & "2" & vbTab & "MPa(10bar)" & vbTab & "P15: Bias pressure" & vbNewLine & _
        "217" & vbTab & "101-2-17" & vbTab & "217" & vbTab & "0x2101-17" & vbTab & "R/W" & vbTab & "P16: 速度微分ゲイン" & vbTab & "2" & vbTab & "-" & vbTab & "P16: Speed differential gain" & vbNewLine & _
        "218" & vbTab & "101-2-18" & vbTab & "218" & vbTab & "0x2101-18" & vbTab & "R/W" & vbTab & "P17: 圧力・比例ゲイン〔DH領域〕" & vbTab & "2" & vbTab & "-" & vbTab & "P17: Pressure proportional gain [for DH range]" & vbNewLine & _
        "219" & vbTab & "101-2-19" & vbTab & "219" & vbTab & "0x2101-19" & vbTab & "R/W" & vbTab & "P18: 圧力・比例ゲイン[オーバーライド領域]" & vbTab & "2" & vbTab & "-" & vbTab & "P18: Pressure proportional gain [for override range]" & vbNewLine & _
        "220" & vbTab & "101-2-20" & vbTab & "220" & vbTab & "0x2101-20" & vbTab & "R/W" & vbTab & "P19: 圧力・積分時間[圧力偏差小領域]" & vbTab & "2" & vbTab & "-" & vbTab & "P19: Pressure integral time[for small pressure error]" & vbNewLine & _
        "221" & vbTab & "101-2-21" & vbTab & "221" & vbTab & "0x2101-21" & vbTab & "R/W" & vbTab & "P20: 圧力積分時間[圧力偏差正で大領域]" & vbTab & "2" & vbTab & "-" & vbTab & "P20: Pressure integral time[for large positive pressure error]" & vbNewLine & _
        "222" & vbTab & "101-2-22" & vbTab & "222" & vbTab & "0x2101-22" & vbTab & "R/W" & vbTab & "P21: 圧力積分時間[圧力偏差負領域]" & vbTab & "2" & vbTab & "-" & vbTab & "P21: Pressure integral time [for negative pressure error]" & vbNewLine & _
        "223" & vbTab & "101-2-23" & vbTab & "223" & vbTab & "0x2101-23" & vbTab & "R/W" & vbTab & "P22: 圧力立上り時定数" & vbTab & "2" & vbTab & "ms" & vbTab & "P22: Pressure rising time constant" & vbNewLine & _
        "224" & vbTab & "101-2-24" & vbTab & "224" & vbTab & "0x2101-24" & vbTab & "R/W" & vbTab & "P23: 圧力立下り時定数" & vbTab & "2" & vbTab & "ms" & vbTab & "P23: Pressure falling time constant" & vbNewLine & _
        "225" & vbTab & "101-2-25" & vbTab & "225" & vbTab & "0x2101-25" & vbTab & "R/W" & vbTab & "P24: カットオフ幅" & vbTab & "2" & vbTab & "MPa" & vbTab & "P24: Cutoff width" & vbNewLine & _
        "226" & vbTab & "101-2-26" & vbTab & "226" & vbTab & "0x2101-26" & vbTab & "R/W" & vbTab & "P25: 回生抵抗値" & vbTab & "2" & vbTab & "ohm" & vbTab & "P25: Regenerative resistance value" & vbNewLine & _
        "227" & vbTab & "101-2-27" & vbTab & "227" & vbTab & "0x2101-27" & vbTab & "R/W" & vbTab & "P26: 回生抵抗容量" & vbTab & "2" & vbTab & "0.01kW" & vbTab & "P26: Regenerative resistance capacity" & vbNewLine & _
        "228" & vbTab & "101-2-28" & vbTab & "228" & vbTab & "0x2101-28" & vbTab & "R/W" & vbTab & "P27: （システム予約）" & vbTab & "2" & vbTab & "-" & vbTab & "P27: (System reserved)" & vbNewLine & _
        "229" & vbTab & "101-2-29" & vbTab & "229" & vbTab & "0x2101-29" & vbTab & "R/W" & vbTab & "P28: （システム予約）" & vbTab & "2" & vbTab & "-" & vbTab & "P28: (System reserved)" & vbNewLine & _
        "230" & vbTab & "101-2-30" & vbTab & "230" & vbTab & "0x2101-30" & vbTab & "R/W" & vbTab & "P29: 過負荷ワーニング出力判定値" & vbTab & "2" & vbTab & "%" & vbTab & "P29: Overload warning output judgment level" & vbNewLine & _
        "231" & vbTab & "101-2-31" & vbTab & "231" & vbTab & "0x2101-31" & vbTab & "R/W" & vbTab & "P30: デジタル出力機能選択" & vbTab & "2" & vbTab & "-" & vbTab & "P30: Digital output function selection" & vbNewLine & _
        "232" & vbTab & "101-2-32" & vbTab & "232" & vbTab & "0x2101-32" & vbTab & "R/W" & vbTab & "P31: 指令入力先選択" & vbTab & "2" & vbTab & "-" & vbTab & "P31: Command input select" & vbNewLine & _
        "233" & vbTab & "101-2-33" & vbTab & "233" & vbTab & "0x2101-33" & vbTab & "R/W" & vbTab & "P32: 伝送速度" & vbTab & "2" & vbTab & "-" & vbTab & "P32: transfer rate" & vbNewLine & _
        "234" & vbTab & "101-2-34" & vbTab & "234" & vbTab & "0x2101-34" & vbTab & "R/W" & vbTab & "P33: データビット長" & vbTab & "2" & vbTab & "-" & vbTab & "P33: Data bit length" & vbNewLine & _
        "235" & vbTab & "101-2-35" & vbTab & "235" & vbTab & "0x2101-35" & vbTab & "R/W" & vbTab & "P34: ストップビット" & vbTab & "2" & vbTab & "-" & vbTab & "P34: Stop bit" & vbNewLine & _
        "236" & vbTab & "101-2-36" & vbTab & "236" & vbTab & "0x2101-36" & vbTab & "R/W" & vbTab & "P35: パリティビット" & vbTab & "2" & vbTab & "-" & vbTab & "P35: Parity bit" & vbNewLine & _
        "237" & vbTab & "101-2-37" & vbTab & "237" & vbTab & "0x2101-37" & vbTab & "R/W" & vbTab & "P36: 単独切替え圧力オフセット" & vbTab & "2" & vbTab & "0.1MPa(bar)" & vbTab & "P36: Singe change pressure offset" & vbNewLine & _
        "238" & vbTab & "101-2-38" & vbTab & "238" & vbTab & "0x2101-38" & vbTab & "R/W" & vbTab & "P37: 単独切替え回転数オフセット" & vbTab & "2" & vbTab & "min-1" & vbTab & "P37: Singe change rotation speed offset" & vbNewLine & _
        "239" & vbTab & "101-2-39" & vbTab & "239" & vbTab & "0x2101-39" & vbTab & "R/W" & vbTab & "P38: 合流切替え圧力オフセット" & vbTab & "2" & vbTab & "0.1MPa(bar)" & vbTab & "P38: Double change pressure offset" & vbNewLine & _
        "240" & vbTab & "101-2-40" & vbTab & "240" & vbTab & "0x2101-40" & vbTab & "R/W" & vbTab & "P39: ポンプ単独最大流量" & vbTab & "2" & vbTab & "L/min" & vbTab & "P39: Single max flow" & vbNewLine & _
        "241" & vbTab & "101-2-41" & vbTab & "241" & vbTab & "0x2101-41" & vbTab & "R/W" & vbTab & "P40: ポンプ合流最大圧力" & vbTab & "2" & vbTab & "0.1MPa(bar)" & vbTab & "P40: Double max pressure" & vbNewLine


    ''' <summary>
    ''' PQ parameter table with eight groups of five rows. IDs run 301 to 305, 311 to 315, and so on
    ''' up to 371 to 375, so the tens digit follows the PQ set number shown in the names and the
    ''' ones digit 1 to 5 gives the item within the set. The IDs in between, such as 306 to 310,
    ''' have no row, and getStrs returns Nothing for them.
    ''' </summary>
    Public Const FB_MAP_PARA_PQ As String = _
        "301" & vbTab & "101-3-1" & vbTab & "301" & vbTab & "0x2102-1" & vbTab & "R/W" & vbTab & "P41: PQ0:高圧側圧力設定" & vbTab & "2" & vbTab & "0.1MPa(bar)" & vbTab & "P41: PQ0:High pressure side pressure setting" & vbNewLine & _
        "302" & vbTab & "101-3-2" & vbTab & "302" & vbTab & "0x2102-2" & vbTab & "R/W" & vbTab & "P41: PQ0:高圧側流量設定" & vbTab & "2" & vbTab & "L/min" & vbTab & "P41: PQ0:High pressure side flow rate setting" & vbNewLine & _
        "303" & vbTab & "101-3-3" & vbTab & "303" & vbTab & "0x2102-3" & vbTab & "R/W" & vbTab & "P41: PQ0:低圧側圧力設定" & vbTab & "2" & vbTab & "0.1MPa(bar)" & vbTab & "P41: PQ0:Low pressure side pressure setting" & vbNewLine & _
        "304" & vbTab & "101-3-4" & vbTab & "304" & vbTab & "0x2102-4" & vbTab & "R/W" & vbTab & "P41: PQ0:低圧側流量設定" & vbTab & "2" & vbTab & "L/min" & vbTab & "P41: PQ0:Low pressure side flow rate setting" & vbNewLine & _
        "305" & vbTab & "101-3-5" & vbTab & "305" & vbTab & "0x2102-5" & vbTab & "R/W" & vbTab & "P41: PQ0:ポンプ切替条件" & vbTab & "2" & vbTab & "-" & vbTab & "P41: PQ0:Pump change select" & vbNewLine & _
        "311" & vbTab & "101-3-11" & vbTab & "311" & vbTab & "0x2102-11" & vbTab & "R/W" & vbTab & "P42: PQ1:高圧側圧力設定" & vbTab & "2" & vbTab & "0.1MPa(bar)" & vbTab & "P42: PQ1:High pressure side pressure setting" & vbNewLine & _
        "312" & vbTab & "101-3-12" & vbTab & "312" & vbTab & "0x2102-12" & vbTab & "R/W" & vbTab & "P42: PQ1:高圧側流量設定" & vbTab & "2" & vbTab & "L/min" & vbTab & "P42: PQ1:High pressure side flow rate setting" & vbNewLine & _
        "313" & vbTab & "101-3-13" & vbTab & "313" & vbTab & "0x2102-13" & vbTab & "R/W" & vbTab & "P42: PQ1:低圧側圧力設定" & vbTab & "2" & vbTab & "0.1MPa(bar)" & vbTab & "P42: PQ1:Low pressure side pressure setting" & vbNewLine & _
        "314" & vbTab & "101-3-14" & vbTab & "314" & vbTab & "0x2102-14" & vbTab & "R/W" & vbTab & "P42: PQ1:低圧側流量設定" & vbTab & "2" & vbTab & "L/min" & vbTab & "P42: PQ1:Low pressure side flow rate setting" & vbNewLine & _
        "315" & vbTab & "101-3-15" & vbTab & "315" & vbTab & "0x2102-15" & vbTab & "R/W" & vbTab & "P42: PQ1:ポンプ切替条件" & vbTab & "2" & vbTab & "-" & vbTab & "P42: PQ1:Pump change select" & vbNewLine & _
        "321" & vbTab & "101-3-21" & vbTab & "321" & vbTab & "0x2102-21" & vbTab & "R/W" & vbTab & "P43: PQ2:高圧側圧力設定" & vbTab & "2" & vbTab & "0.1MPa(bar)" & vbTab & "P43: PQ2:High pressure side pressure setting" & vbNewLine & _
        "322" & vbTab & "101-3-22" & vbTab & "322" & vbTab & "0x2102-22" & vbTab & "R/W" & vbTab & "P43: PQ2:高圧側流量設定" & vbTab & "2" & vbTab & "L/min" & vbTab & "P43: PQ2:High pressure side flow rate setting" & vbNewLine & _
        "323" & vbTab & "101-3-23" & vbTab & "323" & vbTab & "0x2102-23" & vbTab & "R/W" & vbTab & "P43: PQ2:低圧側圧力設定" & vbTab & "2" & vbTab & "0.1MPa(bar)" & vbTab & "P43: PQ2:Low pressure side pressure setting" & vbNewLine & _
        "324" & vbTab & "101-3-24" & vbTab & "324" & vbTab & "0x2102-24" & vbTab & "R/W" & vbTab & "P43: PQ2:低圧側流量設定" & vbTab & "2" & vbTab & "L/min" & vbTab & "P43: PQ2:Low pressure side flow rate setting" & vbNewLine & _
        "325" & vbTab & "101-3-25" & vbTab & "325" & vbTab & "0x2102-25" & vbTab & "R/W" & vbTab & "P43: PQ2:ポンプ切替条件" & vbTab & "2" & vbTab & "-" & vbTab & "P43: PQ2:Pump change select" & vbNewLine & _
        "331" & vbTab & "101-3-31" & vbTab & "331" & vbTab & "0x2102-31" & vbTab & "R/W" & vbTab & "P44: PQ3:高圧側圧力設定" & vbTab & "2" & vbTab & "0.1MPa" & vbTab & "P44: PQ3:High pressure side pressure setting" & vbNewLine & _
        "332" & vbTab & "101-3-32" & vbTab & "332" & vbTab & "0x2102-32" & vbTab & "R/W" & vbTab & "P44: PQ3:高圧側流量設定" & vbTab & "2" & vbTab & "L/min" & vbTab & "P44: PQ3:High pressure side flow rate setting" & vbNewLine & _
        "333" & vbTab & "101-3-33" & vbTab & "333" & vbTab & "0x2102-33" & vbTab & "R/W" & vbTab & "P44: PQ3:低圧側圧力設定" & vbTab & "2" & vbTab & "0.1MPa" & vbTab & "P44: PQ3:Low pressure side pressure setting" & vbNewLine & _
        "334" & vbTab & "101-3-34" & vbTab & "334" & vbTab & "0x2102-34" & vbTab & "R/W" & vbTab & "P44: PQ3:低圧側流量設定" & vbTab & "2" & vbTab & "L/min" & vbTab & "P44: PQ3:Low pressure side flow rate setting" & vbNewLine & _
        "335" & vbTab & "101-3-35" & vbTab & "335" & vbTab & "0x2102-35" & vbTab & "R/W" & vbTab & "P44: PQ3:ポンプ切替条件" & vbTab & "2" & vbTab & "-" & vbTab & "P44: PQ3:Pump change select" & vbNewLine & _
        "341" & vbTab & "101-3-41" & vbTab & "341" & vbTab & "0x2102-41" & vbTab & "R/W" & vbTab & "P45: PQ4:高圧側圧力設定" & vbTab & "2" & vbTab & "0.1MPa(bar)" & vbTab & "P45: PQ4:High pressure side pressure setting" & vbNewLine & _
        "342" & vbTab & "101-3-42" & vbTab & "342" & vbTab & "0x2102-42" & vbTab & "R/W" & vbTab & "P45: PQ4:高圧側流量設定" & vbTab & "2" & vbTab & "L/min" & vbTab & "P45: PQ4:High pressure side flow rate setting" & vbNewLine & _
        "343" & vbTab & "101-3-43" & vbTab & "343" & vbTab & "0x2102-43" & vbTab & "R/W" & vbTab & "P45: PQ4:低圧側圧力設定" & vbTab & "2" & vbTab & "0.1MPa(bar)" & vbTab & "P45: PQ4:Low pressure side pressure setting" & vbNewLine & _
        "344" & vbTab & "101-3-44" & vbTab & "344" & vbTab & "0x2102-44" & vbTab & "R/W" & vbTab & "P45: PQ4:低圧側流量設定" & vbTab & "2" & vbTab & "L/min" & vbTab & "P45: PQ4:Low pressure side flow rate setting" & vbNewLine & _
        "345" & vbTab & "101-3-45" & vbTab & "345" & vbTab & "0x2102-45" & vbTab & "R/W" & vbTab & "P45: PQ4:ポンプ切替条件" & vbTab & "2" & vbTab & "-" & vbTab & "P45: PQ4:Pump change select" & vbNewLine & _
        "351" & vbTab & "101-3-51" & vbTab & "351" & vbTab & "0x2102-51" & vbTab & "R/W" & vbTab & "P46: PQ5:高圧側圧力設定" & vbTab & "2" & vbTab & "0.1MPa(bar)" & vbTab & "P46: PQ5:High pressure side pressure setting" & vbNewLine & _
        "352" & vbTab & "101-3-52" & vbTab & "352" & vbTab & "0x2102-52" & vbTab & "R/W" & vbTab & "P46: PQ5:高圧側流量設定" & vbTab & "2" & vbTab & "L/min" & vbTab & "P46: PQ5:High pressure side flow rate setting" & vbNewLine & _
        "353" & vbTab & "101-3-53" & vbTab & "353" & vbTab & "0x2102-53" & vbTab & "R/W" & vbTab & "P46: PQ5:低圧側圧力設定" & vbTab & "2" & vbTab & "0.1MPa(bar)" & vbTab & "P46: PQ5:Low pressure side pressure setting" & vbNewLine & _
        "354" & vbTab & "101-3-54" & vbTab & "354" & vbTab & "0x2102-54" & vbTab & "R/W" & vbTab & "P46: PQ5:低圧側流量設定" & vbTab & "2" & vbTab & "L/min" & vbTab & "P46: PQ5:Low pressure side flow rate setting" & vbNewLine & _
        "355" & vbTab & "101-3-55" & vbTab & "355" & vbTab & "0x2102-55" & vbTab & "R/W" & vbTab & "P46: PQ5:ポンプ切替条件" & vbTab & "2" & vbTab & "-" & vbTab & "P46: PQ5:Pump change select" & vbNewLine & _
        "361" & vbTab & "101-3-61" & vbTab & "361" & vbTab & "0x2102-61" & vbTab & "R/W" & vbTab & "P47: PQ6:高圧側圧力設定" & vbTab & "2" & vbTab & "0.1MPa(bar)" & vbTab & "P47: PQ6:High pressure side pressure setting" & vbNewLine & _
        "362" & vbTab & "101-3-62" & vbTab & "362" & vbTab & "0x2102-62" & vbTab & "R/W" & vbTab & "P47: PQ6:高圧側流量設定" & vbTab & "2" & vbTab & "L/min" & vbTab & "P47: PQ6:High pressure side flow rate setting" & vbNewLine & _
        "363" & vbTab & "101-3-63" & vbTab & "363" & vbTab & "0x2102-63" & vbTab & "R/W" & vbTab & "P47: PQ6:低圧側圧力設定" & vbTab & "2" & vbTab & "0.1MPa(bar)" & vbTab & "P47: PQ6:Low pressure side pressure setting" & vbNewLine & _
        "364" & vbTab & "101-3-64" & vbTab & "364" & vbTab & "0x2102-64" & vbTab & "R/W" & vbTab & "P47: PQ6:低圧側流量設定" & vbTab & "2" & vbTab & "L/min" & vbTab & "P47: PQ6:Low pressure side flow rate setting" & vbNewLine & _
        "365" & vbTab & "101-3-65" & vbTab & "365" & vbTab & "0x2102-65" & vbTab & "R/W" & vbTab & "P47: PQ6:ポンプ切替条件" & vbTab & "2" & vbTab & "-" & vbTab & "P47: PQ6:Pump change select" & vbNewLine & _
        "371" & vbTab & "101-3-71" & vbTab & "371" & vbTab & "0x2102-71" & vbTab & "R/W" & vbTab & "P48: PQ7:高圧側圧力設定" & vbTab & "2" & vbTab & "0.1MPa(bar)" & vbTab & "P48: PQ7:High pressure side pressure setting" & vbNewLine & _
        "372" & vbTab & "101-3-72" & vbTab & "372" & vbTab & "0x2102-72" & vbTab & "R/W" & vbTab & "P48: PQ7:高圧側流量設定" & vbTab & "2" & vbTab & "L/min" & vbTab & "P48: PQ7:High pressure side flow rate setting" & vbNewLine & _
        "373" & vbTab & "101-3-73" & vbTab & "373" & vbTab & "0x2102-73" & vbTab & "R/W" & vbTab & "P48: PQ7:低圧側圧力設定" & vbTab & "2" & vbTab & "0.1MPa(bar)" & vbTab & "P48: PQ7:Low pressure side pressure setting" & vbNewLine & _
        "374" & vbTab & "101-3-74" & vbTab & "374" & vbTab & "0x2102-74" & vbTab & "R/W" & vbTab & "P48: PQ7:低圧側流量設定" & vbTab & "2" & vbTab & "L/min" & vbTab & "P48: PQ7:Low pressure side flow rate setting" & vbNewLine & _
        "375" & vbTab & "101-3-75" & vbTab & "375" & vbTab & "0x2102-75" & vbTab & "R/W" & vbTab & "P48: PQ7:ポンプ切替条件" & vbTab & "2" & vbTab & "-" & vbTab & "P48: PQ7:Pump change select" & vbNewLine

    ''' <summary>
    ''' Alarm history table with IDs 901 to 910, all read-only. These are the only IDs from 900 up,
    ''' and they fall in the ALARM range of getNum2MapNum.
    ''' </summary>
    Public Const FB_MAP_ALARM As String = _
        "901" & vbTab & "102-2-1" & vbTab & "901" & vbTab & "0x3200-1" & vbTab & "R" & vbTab & "A00: 最新アラーム" & vbTab & "2" & vbTab & "-" & vbTab & "Latest alarm" & vbNewLine & _
        "902" & vbTab & "102-2-2" & vbTab & "902" & vbTab & "0x3200-2" & vbTab & "R" & vbTab & "A01: １回前アラーム" & vbTab & "2" & vbTab & "-" & vbTab & "Past 1th alarm before the latest" & vbNewLine & _
        "903" & vbTab & "102-2-3" & vbTab & "903" & vbTab & "0x3200-3" & vbTab & "R" & vbTab & "A02: 2回前アラーム" & vbTab & "2" & vbTab & "-" & vbTab & "Past 2th alarm before the latest" & vbNewLine & _
        "904" & vbTab & "102-2-4" & vbTab & "904" & vbTab & "0x3200-4" & vbTab & "R" & vbTab & "A03: 3回前アラーム" & vbTab & "2" & vbTab & "-" & vbTab & "Past 3th alarm before the latest" & vbNewLine & _
        "905" & vbTab & "102-2-5" & vbTab & "905" & vbTab & "0x3200-5" & vbTab & "R" & vbTab & "A04: 4回前アラーム" & vbTab & "2" & vbTab & "-" & vbTab & "Past 4th alarm before the latest" & vbNewLine & _
        "906" & vbTab & "102-2-6" & vbTab & "906" & vbTab & "0x3200-6" & vbTab & "R" & vbTab & "A05: 5回前アラーム" & vbTab & "2" & vbTab & "-" & vbTab & "Past 5th alarm before the latest" & vbNewLine & _
        "907" & vbTab & "102-2-7" & vbTab & "907" & vbTab & "0x3200-7" & vbTab & "R" & vbTab & "A06: 6回前アラーム" & vbTab & "2" & vbTab & "-" & vbTab & "Past 6th alarm before the latest" & vbNewLine & _
        "908" & vbTab & "102-2-8" & vbTab & "908" & vbTab & "0x3200-8" & vbTab & "R" & vbTab & "A07: 7回前アラーム" & vbTab & "2" & vbTab & "-" & vbTab & "Past 7th alarm before the latest" & vbNewLine & _
        "909" & vbTab & "102-2-9" & vbTab & "909" & vbTab & "0x3200-9" & vbTab & "R" & vbTab & "A08: 8回前アラーム" & vbTab & "2" & vbTab & "-" & vbTab & "Past 8th alarm before the latest" & vbNewLine & _
        "910" & vbTab & "102-2-10" & vbTab & "910" & vbTab & "0x3200-10" & vbTab & "R" & vbTab & "A09: 9回前アラーム" & vbTab & "2" & vbTab & "-" & vbTab & "Past 9th alarm before the latest" & vbNewLine


    ''' <summary>
    ''' Field separator for every row. The constructor passes it through CChar, which keeps only the
    ''' first character, so it must stay a single character that never appears inside a field.
    ''' </summary>
    Public Const MAP_PERIOD As String = vbTab

    ''' <summary>
    ''' Builds mtPara from the four tables. mtPara is an instance field, so each new instance parses
    ''' all tables again into its own array. Any row whose ID text is not a whole number makes CInt
    ''' throw and stops construction.
    ''' </summary>
    Public Sub New()
        ' Rows of the current table after splitting. For the shown tables, the last element is the
        ' empty text after the final row break.
        Dim sSep() As String
        ' Fields of one row. Each Split call returns a new array, and that array itself is what
        ' gets stored in mtPara.
        Dim sData() As String
        Dim i As Integer
        Dim j As Integer
        Dim s As String

        ' FBマップ配列をメンバに格納
        ' 文字列->typAry
        For i = 0 To MAP_NUM.TOTAL - 1
            ' マップ取得 #######################################
            s = getMap(i)
            ' vbNewLine is CR followed by LF. Removing every LF first leaves CR as the only row
            ' separator, which the split below needs, because CChar(vbCrLf) keeps just the first
            ' character, CR. Without this step, each row after the first would start its ID field
            ' with an LF. Example: the monitor table becomes 18 rows plus one trailing empty
            ' element, so sSep has upper bound 18 and the loop runs j = 0 to 17, leaving out only
            ' that empty tail.
            s = s.Replace(vbLf, "") ' 改行文字を消去
            ' 行区切り #########################################
            sSep = s.Split(CChar(vbCrLf))

            ' 行数分ループ #####################################
            For j = 0 To sSep.GetUpperBound(0) - 1 ' 最終行を削除
                ' TAB区切り ----------------------------------------
                sData = sSep(j).Split(CChar(MAP_PERIOD))
                ' typAry
                mtPara(CInt(sData(0))).sStrs = sData
            Next

        Next
    End Sub

    ''' <summary>
    ''' Returns the raw tab-separated text of one table, chosen by a MAP_NUM value. Any other
    ''' number, including MAP_NUM.TOTAL and the -1 that getNum2MapNum can return, yields Nothing.
    ''' Callers must check for Nothing before calling string methods on the result.
    ''' </summary>
    Public Function getMap(ByVal iNum As Integer) As String

        ' The parameter is a plain Integer, so any number can arrive, not only MAP_NUM members.
        Select Case iNum

            Case MAP_NUM.MONITOR
                Return FB_MAP_MONITOR

            Case MAP_NUM.PARAMETER
                Return FB_MAP_PARA

            Case MAP_NUM.PQ_PARA
                Return FB_MAP_PARA_PQ

            Case MAP_NUM.ALARM
                Return FB_MAP_ALARM

        End Select

        Return Nothing

    End Function

    ' マップ数値からマップ番号を返す
    Function getNum2MapNum(ByVal iNum As Integer) As Integer

        ' マップ番号選択, 表示
        If iNum < 100 Then
            ' The checks run in order, so each branch only tests its upper limit. Anything below
            ' 100 counts as monitor, including 0 and negatives, though the monitor rows only use 1
            ' to 18.
            Return MAP_NUM.MONITOR
        ElseIf iNum < 300 Then
            ' Covers 100 to 299. The shown parameter rows use only 201 to 241, so 100 to 200 also
            ' land here without any row. Example: 215 returns 1 (PARAMETER).
            Return MAP_NUM.PARAMETER
        ElseIf iNum < 400 Then
            ' Covers 300 to 399, which includes all PQ rows 301 to 375. For example, 342 returns 2
            ' (PQ_PARA).
            Return MAP_NUM.PQ_PARA
        ElseIf (900 <= iNum) And (iNum < 1000) Then
            ' Covers 900 to 999 only. Values from 400 to 899 fail every check, including this one,
            ' and fall through.
            Return MAP_NUM.ALARM
        End If

        ' Returned for 400 to 899 and for 1000 and above. The function's type is Integer, not
        ' MAP_NUM, which lets it return -1, and passing that to getMap gives Nothing. Example: 905
        ' returns 3 (ALARM), and 500 returns -1.
        Return -1

    End Function


    ''' <summary>
    ''' Returns the field array for one row ID, in DATA_NUM order. The returned array is the one
    ''' held in mtPara, so changing its elements changes what later calls see. IDs with no row give
    ''' Nothing, and IDs below 0 or above 1000 throw IndexOutOfRangeException. Example:
    ''' getStrs(901)(DATA_NUM.Access) is "R".
    ''' </summary>
    Public Function getStrs(ByVal iNum As Integer) As String()

        Return mtPara(iNum).sStrs

    End Function

End Class
