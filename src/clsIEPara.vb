''' <summary>
''' Describes the cyclic communication selection items C29 to C60 and maps device C numbers to
''' positions in a separate communication numbering. The constructor calls setParaCommNum to fill
''' the public iNum array, where each index is a C_NUM value and each element is its COMM_NUM
''' position or NOT_USE. It then records the array bounds in min and max and gives iValue the same
''' bounds. getParaList hands out the two 16-row tab-separated lists, whose fields follow DATA_NUM.
''' The enums serve as numbers: C_NUM for array slots and COMM_NUM for the values stored in them.
''' </summary>
Public Class clsIEPara


    '--------------------------------------------------------------
    ' イベントEDIT用パラメータ番号補正
    '--------------------------------------------------------------
    Public Sub setParaCommNum(ByRef iAry() As Integer)

        ' Overwrites slots 0 to 60 of iAry, so the array needs an upper bound of at least 60, and
        ' elements past 60 are left untouched. Slots 0 to 9 and 25 to 28 get NOT_USE. Slots 10 to
        ' 24 get 0 to 14, which is the slot number minus 10; for example, slot 15 gets 5. Slots 29
        ' to 60 get 30 to 61, which is the slot number plus 1; for example, slot 45 gets 46.
        iAry(0) = COMM_NUM.NOT_USE
        iAry(1) = COMM_NUM.NOT_USE
        iAry(2) = COMM_NUM.NOT_USE
        iAry(3) = COMM_NUM.NOT_USE
        iAry(4) = COMM_NUM.NOT_USE
        iAry(5) = COMM_NUM.NOT_USE
        iAry(6) = COMM_NUM.NOT_USE
        iAry(7) = COMM_NUM.NOT_USE
        ' Slots 8 and 9 have C_NUM members but still get no communication number.
        iAry(C_NUM.C08_ET_E) = COMM_NUM.NOT_USE
        iAry(C_NUM.C09_DM_S) = COMM_NUM.NOT_USE
        ' From here on, each slot receives the COMM_NUM member of the same name, which is how the
        ' C-number-to-position table is expressed.
        iAry(C_NUM.C10_CTYE) = COMM_NUM.C10_CTYE
        iAry(C_NUM.C11_IP_S) = COMM_NUM.C11_IP_S
        iAry(C_NUM.C12_ECID) = COMM_NUM.C12_ECID
        iAry(C_NUM.C13_IP01) = COMM_NUM.C13_IP01
        iAry(C_NUM.C14_IP02) = COMM_NUM.C14_IP02
        iAry(C_NUM.C15_IP03) = COMM_NUM.C15_IP03
        iAry(C_NUM.C16_IP04) = COMM_NUM.C16_IP04
        iAry(C_NUM.C17_SNM1) = COMM_NUM.C17_SNM1
        iAry(C_NUM.C18_SNM2) = COMM_NUM.C18_SNM2
        iAry(C_NUM.C19_SNM3) = COMM_NUM.C19_SNM3
        iAry(C_NUM.C20_SNM4) = COMM_NUM.C20_SNM4
        iAry(C_NUM.C21_DGW1) = COMM_NUM.C21_DGW1
        iAry(C_NUM.C22_DGW2) = COMM_NUM.C22_DGW2
        iAry(C_NUM.C23_DGW3) = COMM_NUM.C23_DGW3
        iAry(C_NUM.C24_DGW4) = COMM_NUM.C24_DGW4
        ' The four slots between C24 and C29 have no C_NUM member and are marked unused.
        iAry(25) = COMM_NUM.NOT_USE
        iAry(26) = COMM_NUM.NOT_USE
        iAry(27) = COMM_NUM.NOT_USE
        iAry(28) = COMM_NUM.NOT_USE

        ' Input selections CI01 to CI16. Their COMM_NUM values start at 30, skipping 15 to 29.
        iAry(C_NUM.C29_CI01) = COMM_NUM.C29_CI01
        iAry(C_NUM.C30_CI02) = COMM_NUM.C30_CI02
        iAry(C_NUM.C31_CI03) = COMM_NUM.C31_CI03
        iAry(C_NUM.C32_CI04) = COMM_NUM.C32_CI04
        iAry(C_NUM.C33_CI05) = COMM_NUM.C33_CI05
        iAry(C_NUM.C34_CI06) = COMM_NUM.C34_CI06
        iAry(C_NUM.C35_CI07) = COMM_NUM.C35_CI07
        iAry(C_NUM.C36_CI08) = COMM_NUM.C36_CI08
        iAry(C_NUM.C37_CI09) = COMM_NUM.C37_CI09
        iAry(C_NUM.C38_CI10) = COMM_NUM.C38_CI10
        iAry(C_NUM.C39_CI11) = COMM_NUM.C39_CI11
        iAry(C_NUM.C40_CI12) = COMM_NUM.C40_CI12
        iAry(C_NUM.C41_CI13) = COMM_NUM.C41_CI13
        iAry(C_NUM.C42_CI14) = COMM_NUM.C42_CI14
        iAry(C_NUM.C43_CI15) = COMM_NUM.C43_CI15
        iAry(C_NUM.C44_CI16) = COMM_NUM.C44_CI16

        ' Output selections CO01 to CO16 continue directly after the inputs, with positions 46 to
        ' 61.
        iAry(C_NUM.C45_CO01) = COMM_NUM.C45_CO01
        iAry(C_NUM.C46_CO02) = COMM_NUM.C46_CO02
        iAry(C_NUM.C47_CO03) = COMM_NUM.C47_CO03
        iAry(C_NUM.C48_CO04) = COMM_NUM.C48_CO04
        iAry(C_NUM.C49_CO05) = COMM_NUM.C49_CO05
        iAry(C_NUM.C50_CO06) = COMM_NUM.C50_CO06
        iAry(C_NUM.C51_CO07) = COMM_NUM.C51_CO07
        iAry(C_NUM.C52_CO08) = COMM_NUM.C52_CO08
        iAry(C_NUM.C53_CO09) = COMM_NUM.C53_CO09
        iAry(C_NUM.C54_CO10) = COMM_NUM.C54_CO10
        iAry(C_NUM.C55_CO11) = COMM_NUM.C55_CO11
        iAry(C_NUM.C56_CO12) = COMM_NUM.C56_CO12
        iAry(C_NUM.C57_CO13) = COMM_NUM.C57_CO13
        iAry(C_NUM.C58_CO14) = COMM_NUM.C58_CO14
        iAry(C_NUM.C59_CO15) = COMM_NUM.C59_CO15
        iAry(C_NUM.C60_CO16) = COMM_NUM.C60_CO16


    End Sub

    ''' <summary>
    ''' Positions in the communication map, stored as values into iNum. Several members share a
    ''' value: START_NUM and C10_CTYE are 0, EXT_C_START_NUM and C20_SNM4 are 10, and TOTAL and
    ''' C59_CO15 are 60. TOTAL sizes iNum and iValue, whose slots are C numbers 0 to 60, so it is
    ''' not the largest position here; C60_CO16 is 61.
    ''' </summary>
    Public Enum COMM_NUM
        NOT_USE = -1            ' 通信番号未設定
        START_NUM = 0           ' 通信開始番号
        EXT_C_START_NUM = 10    ' C10開始番号
        ' EXTCOMMマップ（Cxx番号順）
        C10_CTYE = 0
        C11_IP_S = 1
        C12_ECID = 2
        C13_IP01 = 3
        C14_IP02 = 4
        C15_IP03 = 5
        C16_IP04 = 6
        C17_SNM1 = 7
        C18_SNM2 = 8
        C19_SNM3 = 9
        C20_SNM4 = 10
        C21_DGW1 = 11
        C22_DGW2 = 12
        C23_DGW3 = 13
        C24_DGW4 = 14

        ''' <summary>
        ''' Values jump from 14 to 30 here, so no member has a position from 15 to 29.
        ''' </summary>
        C29_CI01 = 30
        C30_CI02 = 31
        C31_CI03 = 32
        C32_CI04 = 33
        C33_CI05 = 34
        C34_CI06 = 35
        C35_CI07 = 36
        C36_CI08 = 37
        C37_CI09 = 38
        C38_CI10 = 39
        C39_CI11 = 40
        C40_CI12 = 41
        C41_CI13 = 42
        C42_CI14 = 43
        C43_CI15 = 44
        C44_CI16 = 45

        C45_CO01 = 46
        C46_CO02 = 47
        C47_CO03 = 48
        C48_CO04 = 49
        C49_CO05 = 50
        C50_CO06 = 51
        C51_CO07 = 52
        C52_CO08 = 53
        C53_CO09 = 54
        C54_CO10 = 55
        C55_CO11 = 56
        C56_CO12 = 57
        C57_CO13 = 58
        C58_CO14 = 59
        C59_CO15 = 60
        C60_CO16 = 61

        TOTAL = 60              ' 最大値

    End Enum

    ''' <summary>
    ''' Array slot numbers equal to the Cxx number in each name, used to index iNum and iValue.
    ''' Members exist only for 8 to 24 and 29 to 60. setParaCommNum addresses slots 0 to 7 and 25 to
    ''' 28 by plain numbers.
    ''' </summary>
    Public Enum C_NUM
        ' 装置固有の番号
        C08_ET_E = 8
        C09_DM_S = 9
        C10_CTYE = 10
        C11_IP_S = 11
        C12_ECID = 12
        C13_IP01 = 13
        C14_IP02 = 14
        C15_IP03 = 15
        C16_IP04 = 16
        C17_SNM1 = 17
        C18_SNM2 = 18
        C19_SNM3 = 19
        C20_SNM4 = 20
        C21_DGW1 = 21
        C22_DGW2 = 22
        C23_DGW3 = 23
        C24_DGW4 = 24
        C29_CI01 = 29
        C30_CI02 = 30
        C31_CI03 = 31
        C32_CI04 = 32
        C33_CI05 = 33
        C34_CI06 = 34
        C35_CI07 = 35
        C36_CI08 = 36
        C37_CI09 = 37
        C38_CI10 = 38
        C39_CI11 = 39
        C40_CI12 = 40
        C41_CI13 = 41
        C42_CI14 = 42
        C43_CI15 = 43
        C44_CI16 = 44
        C45_CO01 = 45
        C46_CO02 = 46
        C47_CO03 = 47
        C48_CO04 = 48
        C49_CO05 = 49
        C50_CO06 = 50
        C51_CO07 = 51
        C52_CO08 = 52
        C53_CO09 = 53
        C54_CO10 = 54
        C55_CO11 = 55
        C56_CO12 = 56
        C57_CO13 = 57
        C58_CO14 = 58
        C59_CO15 = 59
        C60_CO16 = 60
    End Enum

    ''' <summary>
    ''' Separate numbers for the DM_S and ET_E items, whose C_NUM slots 9 and 8 are set to NOT_USE
    ''' in setParaCommNum.
    ''' </summary>
    Public Enum WG_PARA_NUM
        DM_S = 197
        ET_E = 198
    End Enum

    ''' <summary>
    ''' Zero-based field positions in a row of FB_PARA_INPUT_DATA or FB_PARA_OUTPUT_DATA, each row
    ''' having these seven fields. ParaNum and SIGN together give the parts of the matching C_NUM
    ''' name; for example, C29 and CI01 match C29_CI01.
    ''' </summary>
    Public Enum DATA_NUM
        ParaNum
        SIGN
        NameJp
        Unit
        ''' <summary>
        ''' Range is text such as "0 ～ 499" with a full-width tilde, not two separate numbers.
        ''' </summary>
        Range
        ValueIni
        NameEN
    End Enum

    Public Enum ETHER_INFO
        MAC_ADDR
        FIRMWARE_VER
        PRODUCT_NAME
        PROTOCOL_ENB_BIT
    End Enum

    ''' <summary>
    ''' Row count of each list. Both FB_PARA_INPUT_DATA and FB_PARA_OUTPUT_DATA hold 16 rows,
    ''' matching the 16 CI slots and 16 CO slots set in setParaCommNum.
    ''' </summary>
    Public Enum SELECT_PARA
        TOTAL = 16
    End Enum
    '-----------------------------------
    ' メンバー
    '-----------------------------------
    Public iNum(COMM_NUM.TOTAL) As Integer
    ''' <summary>
    ''' One value per C-number slot, using the same indexes as iNum. The constructor replaces it
    ''' with a fresh zero-filled array of the same bounds.
    ''' </summary>
    Public iValue(COMM_NUM.TOTAL) As Integer
    ''' <summary>
    ''' Lower bound of iNum, set by the constructor; 0, since VB arrays start at 0.
    ''' </summary>
    Public min As Integer
    ''' <summary>
    ''' Upper bound of iNum, 60 (COMM_NUM.TOTAL) after construction.
    ''' </summary>
    Public max As Integer

    '-----------------------------------
    ' コマンドリスト
    '-----------------------------------
    ' 入力データ周期通信用
    Public Const FB_PARA_INPUT_DATA As String = _
        "C29" & vbTab & "CI01" & vbTab & "周期通信データ(M→S)1選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (M to S) 1 selection    " & vbNewLine & _
        "C30" & vbTab & "CI02" & vbTab & "周期通信データ(M→S)2選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (M to S) 2 selection    " & vbNewLine & _
        "C31" & vbTab & "CI03" & vbTab & "周期通信データ(M→S)3選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (M to S) 3 selection    " & vbNewLine & _
        "C32" & vbTab & "CI04" & vbTab & "周期通信データ(M→S)4選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (M to S) 4 selection    " & vbNewLine & _
        "C33" & vbTab & "CI05" & vbTab & "周期通信データ(M→S)5選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (M to S) 5 selection    " & vbNewLine & _
        "C34" & vbTab & "CI06" & vbTab & "周期通信データ(M→S)6選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (M to S) 6 selection    " & vbNewLine & _
        "C35" & vbTab & "CI07" & vbTab & "周期通信データ(M→S)7選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (M to S) 7 selection    " & vbNewLine & _
        "C36" & vbTab & "CI08" & vbTab & "周期通信データ(M→S)8選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (M to S) 8 selection    " & vbNewLine & _
        "C37" & vbTab & "CI09" & vbTab & "周期通信データ(M→S)9選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (M to S) 9 selection    " & vbNewLine & _
        "C38" & vbTab & "CI10" & vbTab & "周期通信データ(M→S)10選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (M to S) 10 selection    " & vbNewLine & _
        "C39" & vbTab & "CI11" & vbTab & "周期通信データ(M→S)11選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (M to S) 11 selection    " & vbNewLine & _
        "C40" & vbTab & "CI12" & vbTab & "周期通信データ(M→S)12選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (M to S) 12 selection    " & vbNewLine & _
        "C41" & vbTab & "CI13" & vbTab & "周期通信データ(M→S)13選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (M to S) 13 selection    " & vbNewLine & _
        "C42" & vbTab & "CI14" & vbTab & "周期通信データ(M→S)14選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (M to S) 14 selection    " & vbNewLine & _
        "C43" & vbTab & "CI15" & vbTab & "周期通信データ(M→S)15選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (M to S) 15 selection    " & vbNewLine & _
        "C44" & vbTab & "CI16" & vbTab & "周期通信データ(M→S)16選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (M to S) 16 selection    " & vbNewLine

    ' 出力データ周期通信用
    Public Const FB_PARA_OUTPUT_DATA As String = _
        "C45" & vbTab & "CO01" & vbTab & "周期通信データ(S→M)1選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (S to M) 1 selection    " & vbNewLine & _
        "C46" & vbTab & "CO02" & vbTab & "周期通信データ(S→M)2選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (S to M) 2 selection    " & vbNewLine & _
        "C47" & vbTab & "CO03" & vbTab & "周期通信データ(S→M)3選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (S to M) 3 selection    " & vbNewLine & _
        "C48" & vbTab & "CO04" & vbTab & "周期通信データ(S→M)4選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (S to M) 4 selection    " & vbNewLine & _
        "C49" & vbTab & "CO05" & vbTab & "周期通信データ(S→M)5選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (S to M) 5 selection    " & vbNewLine & _
        "C50" & vbTab & "CO06" & vbTab & "周期通信データ(S→M)6選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (S to M) 6 selection    " & vbNewLine & _
        "C51" & vbTab & "CO07" & vbTab & "周期通信データ(S→M)7選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (S to M) 7 selection    " & vbNewLine & _
        "C52" & vbTab & "CO08" & vbTab & "周期通信データ(S→M)8選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (S to M) 8 selection    " & vbNewLine & _
        "C53" & vbTab & "CO09" & vbTab & "周期通信データ(S→M)9選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (S to M) 9 sselection    " & vbNewLine & _
        "C54" & vbTab & "CO10" & vbTab & "周期通信データ(S→M)10選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (S to M) 10 selection    " & vbNewLine & _
        "C55" & vbTab & "CO11" & vbTab & "周期通信データ(S→M)11選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (S to M) 11 selection    " & vbNewLine & _
        "C56" & vbTab & "CO12" & vbTab & "周期通信データ(S→M)12選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (S to M) 12 selection    " & vbNewLine & _
        "C57" & vbTab & "CO13" & vbTab & "周期通信データ(S→M)13選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (S to M) 13 selection    " & vbNewLine & _
        "C58" & vbTab & "CO14" & vbTab & "周期通信データ(S→M)14選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (S to M) 14 selection    " & vbNewLine & _
        "C59" & vbTab & "CO15" & vbTab & "周期通信データ(S→M)15選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (S to M) 15 selection    " & vbNewLine & _
        "C60" & vbTab & "CO16" & vbTab & "周期通信データ(S→M)16選択" & vbTab & "-" & vbTab & "0 ～ 499" & vbTab & "0" & vbTab & "Cyclic communication data (S to M) 16 selection    " & vbNewLine

    ''' <summary>
    ''' Selects one of the two lists in getParaList. TOTAL (2) is a count, and getParaList returns
    ''' Nothing for it. Both lists end every row, the last one included, with vbNewLine.
    ''' </summary>
    Public Enum PARA_NUM
        INPUT_DATA
        OUTPUT_DATA
        TOTAL
    End Enum


    ''' <summary>
    ''' Field separator inside each list row, matching the tabs placed between fields in both lists.
    ''' </summary>
    Public Const MAP_PERIOD As String = vbTab

    ''' <summary>
    ''' Runs setParaCommNum on the field iNum, copies its bounds to min and max (0 and 60), and
    ''' resizes iValue to match. ReDim without Preserve discards any earlier contents, so every
    ''' value starts at 0.
    ''' </summary>
    Public Sub New()

        ' マップ番号設定 #####################################
        ' 20160721 : イベントEDIT用通信番号
        Call setParaCommNum(iNum)

        ' 最小値、最大値　計算 #############################
        min = iNum.GetLowerBound(0)
        max = iNum.GetUpperBound(0)


        ' 配列サイズを修正 #################################
        ReDim iValue(iNum.GetUpperBound(0)) ' 値用


    End Sub

    ''' <summary>
    ''' Returns one of the two tab-separated lists by PARA_NUM value, or Nothing for any other
    ''' number. The parameter has the same name as the public array iNum, so inside this function
    ''' iNum means the parameter, not the array.
    ''' </summary>
    Public Function getParaList(ByVal iNum As Integer) As String

        Select Case iNum

            Case PARA_NUM.INPUT_DATA
                Return FB_PARA_INPUT_DATA

            Case PARA_NUM.OUTPUT_DATA
                Return FB_PARA_OUTPUT_DATA

        End Select

        Return Nothing

    End Function


End Class
