' Holds the form's control fields and converts parameter values between their stored form and what
' the grid shows. ParaFlow picks out the flow codes. The RPM to L/min functions scale by RPM_UNIT,
' choose the high or low pump capacity and call the shared converters. The reverse path also
' clamps the result to the definition's range. cnvSpecialDef, cnvSpecialPara and
' cnvSpecialParaAfter rewrite a parameter's name, range, multiplier or unit according to its
' special code, and they share gdMulti_SW_L with each other. CmpDefault runs each uploaded default
' through cnvSpecialPara, stores it in pl as the comparison value and marks every item whose
' current value differs.
Partial Public Class frmPara
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each control is declared WithEvents so that handlers using Handles clauses elsewhere in the
    ''' class can bind to it.
    ''' </summary>
    Public WithEvents imgList As System.Windows.Forms.ImageList
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents dlgOpenFileSave As System.Windows.Forms.SaveFileDialog
    Public WithEvents dlgOpenFileOpen As System.Windows.Forms.OpenFileDialog
    Public WithEvents frmExcel As System.Windows.Forms.GroupBox
    Public WithEvents cmdExcelOutput As System.Windows.Forms.Button
    Public WithEvents frmFileSave As System.Windows.Forms.GroupBox
    Public WithEvents cmdFileSave As System.Windows.Forms.Button
    Public WithEvents cmdFileSaveAs As System.Windows.Forms.Button
    Public WithEvents frmFileInfo As System.Windows.Forms.GroupBox
    Public WithEvents txtFileName As System.Windows.Forms.TextBox
    Public WithEvents txtUnitName As System.Windows.Forms.TextBox
    Public WithEvents txtMFG As System.Windows.Forms.TextBox
    Public WithEvents txtComment As System.Windows.Forms.TextBox
    Public WithEvents lblUnitName As System.Windows.Forms.Label
    Public WithEvents lblMFG As System.Windows.Forms.Label
    Public WithEvents lblComment As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents frmFileOpen As System.Windows.Forms.GroupBox
    Public WithEvents cmdFileRead As System.Windows.Forms.Button
    Public WithEvents frmCmpData As System.Windows.Forms.GroupBox
    Public WithEvents CmdCmpFile As System.Windows.Forms.Button
    Public WithEvents CmdCmpDefault As System.Windows.Forms.Button
    Public WithEvents frmTransfer As System.Windows.Forms.GroupBox
    Public WithEvents cmdRead As System.Windows.Forms.Button
    Public WithEvents cmdWrite As System.Windows.Forms.Button
    Public WithEvents cmbContType As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents frmSMD As System.Windows.Forms.GroupBox
    Public WithEvents label5 As System.Windows.Forms.Label
    Public WithEvents label4 As System.Windows.Forms.Label
    Public WithEvents txtOrder As System.Windows.Forms.TextBox
    Public WithEvents txtPumpCapaL As System.Windows.Forms.TextBox
    Public WithEvents txtModel As System.Windows.Forms.TextBox
    Public WithEvents txtPumpCapaH As System.Windows.Forms.TextBox
    Public WithEvents txtModifier As System.Windows.Forms.TextBox
    Public WithEvents txtModifierDate As System.Windows.Forms.TextBox
    Public WithEvents lblModifier As System.Windows.Forms.Label
    Public WithEvents lblModel As System.Windows.Forms.Label
    Public WithEvents lblCombined As System.Windows.Forms.Label
    Public WithEvents lblModifiedDate As System.Windows.Forms.Label
    Public WithEvents lblSingle As System.Windows.Forms.Label
    Public WithEvents lblOrderNum As System.Windows.Forms.Label

    ''' <summary>
    ''' Passes back the result of CommHyb.getUnitInfo unchanged.
    ''' </summary>
    Private Function UnitCheck() As frmCommu.comResult
        UnitCheck = CommHyb.getUnitInfo()
    End Function

    ''' <summary>
    ''' Returns True only for the six RPM-to-L/min codes, which are the EX00, STD and MC_INV30 codes
    ''' in their H and L forms; cnvSpecialPara uses it to decide whether a value needs flow
    ''' conversion.
    ''' </summary>
    Function ParaFlow(ByRef iSpecial As Short) As Boolean
        Dim functionReturnValue As Boolean
        functionReturnValue = False
        Select Case iSpecial
            Case SPE_EX00_RPM2LminH, SPE_EX00_RPM2LminL, SPE_STD_RPM2LminH, SPE_STD_RPM2LminL, SPE_MC_INV30_RPM2LminH, SPE_MC_INV30_RPM2LminL
                functionReturnValue = True
            Case Else
                functionReturnValue = False
        End Select
        ParaFlow = functionReturnValue
    End Function

    Function ParaCnvRpmPara2Lmin(ByVal iRpm As Short, ByRef iSpecial As Short) As Double
        'APARA RPM->L/min換算
        Dim iPumpCapa As Short
        Dim bExtFlag As Boolean             '外挿フラグ

        ' Stored values count in steps of RPM_UNIT, so the real rpm is the product; it is stored
        ' back into a Short, so the product must fit that range.
        iRpm = iRpm * CommonLib.tApp.RPM_UNIT              'add 2013/11/29 依頼No.33 パラメータ値の表示をRPM_UNIT倍する
        iPumpCapa = giPumpCapaL
        ' Only the three H codes use giPumpCapaH; every other code, non-flow codes included, falls
        ' back to giPumpCapaL.
        If iSpecial = SPE_EX00_RPM2LminH Or iSpecial = SPE_STD_RPM2LminH Or iSpecial = SPE_MC_INV30_RPM2LminH Then iPumpCapa = giPumpCapaH
        bExtFlag = False
        ' The extrapolation flag is set only for the two STD codes in this direction.
        If iSpecial = SPE_STD_RPM2LminH Or iSpecial = SPE_STD_RPM2LminL Then bExtFlag = True
        ParaCnvRpmPara2Lmin = cnvRpm2Lmin(iRpm, iPumpCapa, bExtFlag)
    End Function

    ''' <summary>
    ''' Same scaling and capacity choice as ParaCnvRpmPara2Lmin, but the extrapolation flag is
    ''' always False; cnvSpecialPara uses it for the lower limit and, on most ROM types, the upper
    ''' limit.
    ''' </summary>
    Function ParaCnvRpmPara2LminRoundDoun(ByVal iRpm As Short, ByRef iSpecial As Short) As Double
        'APARA RPM->L/min換算
        Dim iPumpCapa As Short
        Dim bExtFlag As Boolean             '外挿フラグ

        iRpm = iRpm * CommonLib.tApp.RPM_UNIT              'add 2013/11/29 依頼No.33 パラメータ値の表示をRPM_UNIT倍する
        iPumpCapa = giPumpCapaL
        If iSpecial = SPE_EX00_RPM2LminH Or iSpecial = SPE_STD_RPM2LminH Or iSpecial = SPE_MC_INV30_RPM2LminH Then iPumpCapa = giPumpCapaH
        bExtFlag = False
        ParaCnvRpmPara2LminRoundDoun = cnvRpm2Lmin(iRpm, iPumpCapa, bExtFlag)
    End Function

    ''' <summary>
    ''' Reverse of the display conversion: turns L/min into an rpm value, scales it back to stored
    ''' units, then clamps it to the definition's limits for iEepID. Here the extrapolation flag is
    ''' set for the EX00 codes.
    ''' </summary>
    Function ParaCnvLmin2RpmPara(ByRef dLmin As Double, ByRef iSpecial As Short, ByVal iEepID As Integer) As Short
        'AL/min->Rpm換算（標準とは切片が異なるモデル用に外挿値のチェック処理を追加）
        Dim nDefIndex As Short
        Dim iRpm As Short
        Dim iPumpCapa As Short
        Dim bExtFlag As Boolean             '外挿フラグ
        Dim iMin As Integer                 '下限値(補正前)
        Dim iMax As Integer                 '上限値(補正前)
        Dim iGrpID As Integer
        Dim sDummy As String, dDummy As Double, iDummy As Short

        iPumpCapa = giPumpCapaL
        If iSpecial = SPE_EX00_RPM2LminH Or iSpecial = SPE_STD_RPM2LminH Or iSpecial = SPE_MC_INV30_RPM2LminH Then iPumpCapa = giPumpCapaH
        bExtFlag = False
        If iSpecial = SPE_EX00_RPM2LminH Or iSpecial = SPE_EX00_RPM2LminL Then bExtFlag = True
        iRpm = cnvLmin2Rpm(dLmin, iPumpCapa, bExtFlag)
        ' The quotient is a Double that is assigned to a Short, so VB rounds it to the nearest
        ' even number: 1505 rpm with RPM_UNIT 10 gives 150.5, which becomes 150.
        iRpm = iRpm / CommonLib.tApp.RPM_UNIT              'add 2013/11/29 依頼No.33 パラメータ値の表示をRPM_UNIT倍の逆算
        ' MC_INV30 codes store one more than the computed value, which offsets the error when the
        ' value is converted back to L/min.
        If iSpecial = SPE_MC_INV30_RPM2LminH Or iSpecial = SPE_MC_INV30_RPM2LminL Then iRpm = iRpm + 1                  'del 2015/06/26 No.46 Rpm→dlmin変換時の誤差を補正する為、5bit掛け下げた時の値(Rpm)は＋１した値にしておく
        nDefIndex = df.SearchIndex(iEepID)
        df.GetItem(nDefIndex, sDummy, iGrpID, sDummy, iMin, iMax, dDummy, iDummy, sDummy)
        ' Clamps to the definition range: with limits 10..200, a computed 250 is stored as 200 and
        ' a computed 5 as 10.
        If iRpm < iMin Then iRpm = iMin
        If iMax < iRpm Then iRpm = iMax
        ParaCnvLmin2RpmPara = iRpm
    End Function

    ''' <summary>
    ''' Acts only for SPE_SW_L_TrigPara: it rebuilds the SW_L row in pl from its definition and
    ''' switches it to the percent range when the trigger value is 2.
    ''' </summary>
    Private Sub cnvSpecialParaAfter(ByRef lBaseValue As Integer, ByRef iBaseSpecial As Short)
        Dim nIndex As Short
        Dim sGrp As String
        Dim sName As String             'パラメータ名
        Dim iNum As Short               'パラメータ番号
        Dim lMin As Integer
        Dim lMax As Integer
        Dim dblMulti As Double          '倍率
        Dim sUnit As String             '格納  ##
        Dim iSpecial As Short           'SPECIAL種別
        Dim lValue As Integer

        Select Case iBaseSpecial
            Case SPE_SW_L_TrigPara
                ' 【一般】
                '     『アンローダー 制御タイプ』 =ブーストダイレクトモード の場合、『パラメータ名』および『単位』をMPaに変更して表示する。
                '       ※呼び出し側のSW_L項目を変更する


                nIndex = df.SearchIndex(CommonLib.tApp.SW_L)  '吐き出し流量設定の値に適用する（必ず存在する項目）
                If nIndex = -1 Then
                    Exit Sub
                End If

                Call df.GetItem(nIndex, sGrp, iNum, sName, lMin, lMax, dblMulti, iSpecial, sUnit)

                If lBaseValue = 2 Then          '置き換えるパラメータがm3変換のパラメータである
                    Call setPrsSwPer(lMin, lMax, dblMulti, sUnit)
                End If

                lValue = pl.GetValueMulti(nIndex, gdMulti_SW_L)  ' Formatの逆算処理で値がずれるのを打ち消すため、カレント中の値を取り直し。

                ' Writes the whole row back, including the percent limits and unit when they were
                ' applied above.
                pl.SetItemAll(nIndex, sGrp, iNum, sName, lMin, lMax, dblMulti, iSpecial, sUnit, lValue) 'at 2009/01/30

                gdMulti_SW_L = dblMulti '倍率をロード

        End Select

    End Sub

    ''' <summary>
    ''' Overwrites all four outputs so that the item shows as 0..150 with unit "%" and multiplier 1.
    ''' </summary>
    Private Sub setPrsSwPer(ByRef lMin As Integer, ByRef lMax As Integer, ByRef dMulti As Double, ByRef sUnit As String)
        lMin = 0
        lMax = 150
        dMulti = 1.0#
        sUnit = "%"
    End Sub

    ''' <summary>
    ''' Only for SPE_HTI2LTI when giPumpCapaH is 0 and the L_TI item exists. GetItem overwrites
    ''' iNum, the limits, the multiplier, the special code and the unit with L_TI's values.
    ''' </summary>
    Private Function cnvSpecialDef(ByVal nIndex As Short, sGrp As String, ByRef iNum As Short, ByRef sName As String, ByRef lMin As Integer, ByRef lMax As Integer, ByRef dMulti As Double, ByRef iSpecial As Short, ByRef sUnit As String) As Double
        Dim nSubIndex As Short
        Dim sSubName As String
        Dim sSubNames() As String
        Dim sNames() As String

        Select Case iSpecial
            Case SPE_HTI2LTI
                If giPumpCapaH = 0 Then
                    ' 【一般】
                    ' 　『パラメータ名』カテゴリーを『トリガパラメータ』にする。
                    ' 　複数トリガモデル(CrHS)以外は、『一般/カテゴリ/トリガ種類』の表示名を以下に変更して表示する。
                    '    トリガ1::
                    '    トリガ2::
                    '  （３トリガ以上の時は空白）
                    '      ※P-0628 で行われているのは『見た目のカテゴリを変更』しているだけ。
                    '         　データのカテゴリは変わっていないため、パラメータ登録時にトリガ1、2の名称を
                    '          　変更しても2TRG-L2、2TRG-L3は文字列置き換えしない。
                    nSubIndex = df.SearchIndex(CommonLib.tApp.L_TI)
                    ' Only -1 means the item is missing.
                    If nSubIndex <> -1 Then
                        Call df.GetItem(nSubIndex, sGrp, iNum, sSubName, lMin, lMax, dMulti, iSpecial, sUnit)
                        ' Swaps in the part before the first "]": a name "[A]x" with an L_TI name
                        ' "[B]y" becomes "[B]x"; a name with no "]" is replaced whole.
                        sSubNames = Split(sSubName, "]")
                        sNames = Split(sName, "]")
                        sNames(0) = sSubNames(0)
                        sName = Join(sNames, "]")
                        ' This item takes L_TI's definition values, and L_TI itself is reset to
                        ' number 0 with range 0..0.
                        Call df.SetItem(nIndex, iNum, sName, lMin, lMax, dMulti, iSpecial, sUnit)
                        Call df.SetItem(nSubIndex, 0, sSubName, 0, 0, dMulti, iSpecial, sUnit)
                    End If
                End If

        End Select

    End Function

    Private Function cnvSpecialPara(ByVal nIndex As Short, sGrp As String, ByRef iNum As Short, ByVal sName As String, ByRef lMin As Integer, ByRef lMax As Integer, ByRef dMulti As Double, ByRef iSpecial As Short, ByRef sUnit As String, ByVal lValue As Integer) As Double
        'パラメータ毎に表示方法が異なる場合はここに入れてください
        'Case 1 RH-RL切り替え　'パラメータ毎
        Dim dTmp As Double

        cnvSpecialPara = lValue
        Select Case iSpecial
            Case SPE_SW_L
                ' 【一般】
                'アンローダー 制御タイプ＝ブーストリリーフ　→（『パラメータ名』を『吐出流量設定[％]』、『単位』を％に変更して表示）
                Dim nSWxIndex As Short                      '切替項目用インデックス
                Dim lSWxValue As Integer                    'A016
                nSWxIndex = df.SearchIndex(CommonLib.tApp.AMIX)   '切替項目(A011)のインデックス取得
                If nSWxIndex <> -1 Then
                    lSWxValue = pl.GetValue(nSWxIndex)
                    ' Only a non-negative AMIX value of exactly 2 switches SW_L to the percent
                    ' range.
                    If lSWxValue >= 0 Then   ' 2014.2.5 ・-1で帰された場合も制御する様に修正
                        If lSWxValue = 2 Then
                            Call setPrsSwPer(lMin, lMax, dMulti, sUnit)
                        End If
                    End If
                End If
                ' Records the multiplier now in force for SW_L; cnvSpecialParaAfter later uses it
                ' to read the current value.
                gdMulti_SW_L = dMulti
            Case SPE_500to0
                ' 【個別】
                ' 　　アフター流量値-500(0~1000)、　LT-500(0~1000),　RS-500(0~1000)で表示

                lMin = lMin - 500  '定数値＋500（LT)
                lMax = lMax - 500  '定数値＋500（LT)
                lValue = lValue - 500  '定数値＋500（LT)

            Case Else
                If ParaFlow(iSpecial) Then  '流量単位(RPM)→L/min変換
                    ' The L/min result is divided by the display multiplier and rounded by CShort:
                    ' 12.34 L/min with multiplier 0.01 gives 1234.
                    lValue = CShort(ParaCnvRpmPara2Lmin(lValue, iSpecial) / dMulti)
                    lMin = CShort(ParaCnvRpmPara2LminRoundDoun(lMin, iSpecial) / dMulti)


                    'リモコンから戻された定数の場合、下限値に1をプラス（CutDown関連は除く）→流量定数でのカットダウンの場合、下限値が0の場合がある為
                    If iSpecial = SPE_STD_RPM2LminH Or iSpecial = SPE_STD_RPM2LminL Then
                        ' Raises the STD lower limit by one unless it is already 0.
                        If lMin <> 0 Then lMin = lMin + 1           'del 2016/02/03 データ化けを回避する為の対策の一つとして、CutUP定数値の下限値には１を加算する 
                    End If

                    '依頼No.33 定数表示倍率の変更による最大値側の誤差を回避する為、処理を変更
                    If Strings.Left(gsCrRomType, 4) = "EY06" Or Strings.Left(gsCrRomType, 4) = "EY10" Then          'add 2016/10/18
                        lMax = CShort(ParaCnvRpmPara2Lmin(lMax, iSpecial) / dMulti)                         'add 2016/10/18
                    Else
                        lMax = CShort(ParaCnvRpmPara2LminRoundDoun(lMax, iSpecial) / dMulti)                'add 2016/10/18
                    End If

                    ' When both limits convert to 0, the definition in df is rewritten with these
                    ' values.
                    If lMin = 0 And lMax = 0 Then
                        Call df.SetItem(nIndex, iNum, sName, lMin, lMax, dMulti, iSpecial, sUnit)   '値が取り得ない値になってしまった場合、変換はしないものとする
                    End If
                Else
                    Exit Function
                End If
        End Select

        cnvSpecialPara = lValue
    End Function

    ''' <summary>
    ''' Uploads the defaults and stops if the reply is not rcvack. For every definition it takes
    ''' iDefault by item ID, converts it as for display, stores it as the comparison value and marks
    ''' any mismatch with 4.
    ''' </summary>
    Private Sub CmpDefault()
        'デフォルト値との比較ルーチン
        '　対象:ＥＥＰと装置ダウンロード定数との比較を行う
        '　　　 ＥＥＰの値とデフォルト値の比較になる
        '　内容:
        '   #未記述ID判定
        '   (1)取得失敗        ：自重参照処理定数
        '   (2)全て(0H,FFFFH)  ：
        '   (3)FFFF            ：未記述定数であるため、設定中と同じとする
        '   #値の比較   差異マーク中のセルダブルクリック(不一致箇所から再開)
        Dim i As Short
        Dim nMulti As Integer
        Dim sGrpStr As String
        Dim nID As Short                    '項目ID
        Dim lValue As Integer
        Dim cntFaulty As Short              '装置状態読込失敗数

        Dim sName As String             'パラメータ名
        Dim iNum As Short               'パラメータ番号
        Dim lMin As Integer
        Dim lMax As Integer
        Dim dblMulti As Double          '倍率
        Dim sUnit As String             '格納  ##
        Dim iSpecial As Short           'SPECIAL種別
        Dim cntUndef As Short           '未記述定数個数
        Dim cntDiffAll As Short         '不一致定数数（全部）

        cntFaulty = 0
        cntUndef = 0
        cntDiffAll = 0
        '--- Operator, 装置設定定数読込
        If UploadParaInfoRangeDefault() <> frmCommu.comResult.rcvack Then
            Exit Sub
        Else
            ' Redraw stays off for the whole loop; reDrawWithReSize repaints once afterwards.
            Call pl.SetRedraw(False)            '再描画
            '全ペア比較
            For i = 0 To df.mnItem - 1
                Call df.GetItem(i, sGrpStr, nID, sName, lMin, lMax, dblMulti, iSpecial, sUnit)
                lValue = iDefault(nID)
                '    ｃ読込定数値を画面表示数値に変換
                lValue = cnvSpecialPara(i, sGrpStr, nID, sName, lMin, lMax, dblMulti, iSpecial, sUnit, lValue)
                'add 2008/01/21 デフォルト値はpl内にない為、格納（小数第ニ位まで）
                Call pl.SetCmpValueMulti(i, lValue, dblMulti)

                ' dblMulti may already have been changed by cnvSpecialPara, for example for SW_L
                ' in percent, so the current value is read with the same multiplier as the
                ' converted default.
                If (pl.GetValueMulti(i, dblMulti) <> lValue) Then
                    Call pl.SetMark(i, 4)
                    cntDiffAll = cntDiffAll + 1
                Else
                    Call pl.SetMark(i, 0)
                End If
            Next i
            '# 表示
            Call reDrawWithReSize()

            '読み込み失敗個数表示
            If cntFaulty > 0 Then
                Call MsgWarning(MakeStr(frmParaStr(10), cntFaulty, 0))         'add 20060201
            End If

            '未記述定数個数表示
            If cntUndef > 0 Then
                Call MsgWarning(MakeStr(frmParaStr(11), cntUndef, 0))
            End If

            '不一致個数表示
            If cntDiffAll > 0 Then
                ' Shows the mismatch count; the all-match message appears only when every counter
                ' is 0.
                Call MsgInfomation(MakeStr(frmParaStr(12), cntDiffAll, 0))
            End If
            '全てが一致した場合
            If cntFaulty = 0 And cntUndef = 0 And cntDiffAll = 0 Then Call MsgInfomation(frmParaStr(67))
        End If
    End Sub

End Class
