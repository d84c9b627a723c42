Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class frmAlarm
    Inherits Form


    '************************************************************************************************
    '*　機能：文字列データを参照
    '*　引数： なし
    '************************************************************************************************
    Private Function StrInit() As Short

        'ボタンのタイトル
        Me.cmdRead.Text = GetStrTbl("frmAlarm.cmdRead.Caption")
        ' Each caption is looked up by a literal key made of the form name, the control name and
        ' the property. Renaming a control does not rename its key, so the string table entry has
        ' to be changed by hand to stay matched.
        Me.cmdCopyScreen.Text = GetStrTbl("frmAlarm.cmdCopyScreen.Caption")
        '２００４年１月２１日修正　セーブファイル表示エラー
        If IsNothing(GetTypeFromProgID("Excel.Application")) Then
            ' GetTypeFromProgID returns Nothing when "Excel.Application" is not registered. In
            ' that case the save button takes the text stored under the frmAlarmStr(69) key
            ' instead of its own caption. The same key also fills frmAlarmStr(69) further down, so
            ' editing that entry changes both.
            Me.cmdSave.Text = GetStrTbl("frmAlarmStr(69)")
        Else
            ' This branch runs only when the ProgID resolves to a type. Only then does the save
            ' button show the text under its own caption key.
            Me.cmdSave.Text = GetStrTbl("frmAlarm.cmdSave.Caption")
        End If
        'メインストリームタイトル
        Me.frmPresentInfo.Text = GetStrTbl("frmAlarm.frmPresentInfo.Caption")
        ' The group frames are filled in the same pass as the buttons. All of this form's visible
        ' text therefore comes from the table once StrInit has run, and running it again reloads
        ' the same keys.
        Me.frmAlmName.Text = GetStrTbl("frmAlarm.frmAlmName.Caption")
        Me.frmAlarmHistory.Text = GetStrTbl("frmAlarm.frmAlarmHistory.Caption")
        Me.cmdAlarmClr.Text = GetStrTbl("frmAlarm.cmdAlarmClr.Caption")
        Me.lblClick.Text = GetStrTbl("frmAlarm.lblClick.Caption")
        Me.cmdReadMeaData.Text = GetStrTbl("frmAlarm.cmdReadMeaData.Caption")
        ' From here the keys end in .Text instead of .Caption. A table entry named with the other
        ' suffix will not match these three controls.
        Me.cmdReadDriveInfo.Text = GetStrTbl("frmAlarm.cmdReadDriveInfo.Text")
        Me.framMeaData.Text = GetStrTbl("frmAlarm.framMeaData.Text")
        Me.frameFile.Text = GetStrTbl("frmAlarm.frameFile.Text")
        'アラームコード
        'SHO-1-N/SHO-ALPHA-N/FS30i/FS-16I/0i-A/0i-B/0i-C/30i-A/30i-B/15i-A/15i-B/16i-B/16i-LB/0i-D 2007/02/05
        frmAlarmStr(1) = GetStrTbl("frmAlarmStr(1)")
        ' The number inside each key equals the array index, so slot n always takes the entry
        ' named frmAlarmStr(n). Keep that pairing when adding a slot, or the text will land under
        ' the wrong alarm code.
        frmAlarmStr(2) = GetStrTbl("frmAlarmStr(2)")
        frmAlarmStr(3) = GetStrTbl("frmAlarmStr(3)")
        frmAlarmStr(4) = GetStrTbl("frmAlarmStr(4)")
        frmAlarmStr(5) = GetStrTbl("frmAlarmStr(5)")
        frmAlarmStr(6) = GetStrTbl("frmAlarmStr(6)")
        frmAlarmStr(7) = GetStrTbl("frmAlarmStr(7)")
        frmAlarmStr(8) = GetStrTbl("frmAlarmStr(8)")
        frmAlarmStr(9) = GetStrTbl("frmAlarmStr(9)")
        frmAlarmStr(10) = GetStrTbl("frmAlarmStr(10)")
        frmAlarmStr(11) = GetStrTbl("frmAlarmStr(11)")
        frmAlarmStr(12) = GetStrTbl("frmAlarmStr(12)")
        frmAlarmStr(13) = GetStrTbl("frmAlarmStr(13)")
        frmAlarmStr(14) = GetStrTbl("frmAlarmStr(14)")
        frmAlarmStr(15) = GetStrTbl("frmAlarmStr(15)")
        frmAlarmStr(16) = GetStrTbl("frmAlarmStr(16)")
        frmAlarmStr(17) = GetStrTbl("frmAlarmStr(17)")
        frmAlarmStr(18) = GetStrTbl("frmAlarmStr(18)")
        frmAlarmStr(19) = GetStrTbl("frmAlarmStr(19)")
        frmAlarmStr(20) = GetStrTbl("frmAlarmStr(20)")
        frmAlarmStr(21) = GetStrTbl("frmAlarmStr(21)")
        frmAlarmStr(22) = GetStrTbl("frmAlarmStr(22)")
        frmAlarmStr(23) = GetStrTbl("frmAlarmStr(23)")
        frmAlarmStr(24) = GetStrTbl("frmAlarmStr(24)")
        frmAlarmStr(25) = GetStrTbl("frmAlarmStr(25)")
        frmAlarmStr(26) = GetStrTbl("frmAlarmStr(26)")
        frmAlarmStr(27) = GetStrTbl("frmAlarmStr(27)")
        frmAlarmStr(28) = GetStrTbl("frmAlarmStr(28)")
        frmAlarmStr(29) = GetStrTbl("frmAlarmStr(29)")
        frmAlarmStr(30) = GetStrTbl("frmAlarmStr(30)")
        '0i-C用/0i-Asp/0i-Bsp  2001-Jun-01/2001-May-28追加
        frmAlarmStr(31) = GetStrTbl("frmAlarmStr(31)")
        ' Slots 31 to 35 continue straight on from slot 30. Together with the lines below, slots 1
        ' to 59 are loaded without a gap.
        frmAlarmStr(32) = GetStrTbl("frmAlarmStr(32)")
        frmAlarmStr(33) = GetStrTbl("frmAlarmStr(33)")
        frmAlarmStr(34) = GetStrTbl("frmAlarmStr(34)")
        frmAlarmStr(35) = GetStrTbl("frmAlarmStr(35)")
        '16i-B用 R1,R3    '2001-4月 21  追加
        frmAlarmStr(36) = GetStrTbl("frmAlarmStr(36)")  '0100
        '16i-B用
        frmAlarmStr(37) = GetStrTbl("frmAlarmStr(37)")
        frmAlarmStr(38) = GetStrTbl("frmAlarmStr(38)")
        frmAlarmStr(39) = GetStrTbl("frmAlarmStr(39)")
        frmAlarmStr(40) = GetStrTbl("frmAlarmStr(40)")
        frmAlarmStr(41) = GetStrTbl("frmAlarmStr(41)")
        frmAlarmStr(42) = GetStrTbl("frmAlarmStr(42)") '0107
        frmAlarmStr(43) = GetStrTbl("frmAlarmStr(43)") '0108
        frmAlarmStr(44) = GetStrTbl("frmAlarmStr(44)") 'xx 0 xx 00 0 1 0 0 00 IMSエラー
        frmAlarmStr(45) = GetStrTbl("frmAlarmStr(45)") 'xx 0 xx 00 0 0 1xxから↓に変更
        frmAlarmStr(46) = GetStrTbl("frmAlarmStr(46)") 'xx 1 xx 0x0 0 0 x x x x
        frmAlarmStr(47) = GetStrTbl("frmAlarmStr(47)")
        frmAlarmStr(48) = GetStrTbl("frmAlarmStr(48)") 'xx 1 xx 0x0 0 0 x xから↑に変更
        frmAlarmStr(49) = GetStrTbl("frmAlarmStr(49)") '0503
        frmAlarmStr(50) = GetStrTbl("frmAlarmStr(50)") '0504
        frmAlarmStr(51) = GetStrTbl("frmAlarmStr(51)") '0075
        frmAlarmStr(52) = GetStrTbl("frmAlarmStr(52)") '0076
        frmAlarmStr(53) = GetStrTbl("frmAlarmStr(53)") '0077
        frmAlarmStr(54) = GetStrTbl("frmAlarmStr(54)") '0078
        frmAlarmStr(55) = GetStrTbl("frmAlarmStr(55)") '0079
        frmAlarmStr(56) = GetStrTbl("frmAlarmStr(56)") '0080
        frmAlarmStr(57) = GetStrTbl("frmAlarmStr(57)")
        frmAlarmStr(58) = GetStrTbl("frmAlarmStr(58)")
        ' Slot 59 ends the unbroken run. The next assignment jumps to slot 62, so this method does
        ' not set slots 60 and 61, and they keep whatever the array already held.
        frmAlarmStr(59) = GetStrTbl("frmAlarmStr(59)") '2001-May-24 追加 0089
        ' 追加 2002-Aug-13 0033 0034 (0090 0091)
        frmAlarmStr(62) = GetStrTbl("frmAlarmStr(62)")
        frmAlarmStr(63) = GetStrTbl("frmAlarmStr(63)")
        ' 追加 2002-Aug-13 9011 9012 0016 (0092 0093 0094)
        frmAlarmStr(64) = GetStrTbl("frmAlarmStr(64)")
        ' Slot 65 is passed over between 64 and 66, and slot 67 between 66 and 68, the same way as
        ' slots 60 and 61.
        frmAlarmStr(66) = GetStrTbl("frmAlarmStr(66)")
        frmAlarmStr(68) = GetStrTbl("frmAlarmStr(68)") '2002-Aug-13 追加
        '0114,0115    2003-Jul-18追加
        frmAlarmStr(69) = GetStrTbl("frmAlarmStr(69)") '0114
        ' From slot 68 onward, each added entry takes the next index in turn, with no gaps, up to
        ' 78.
        frmAlarmStr(70) = GetStrTbl("frmAlarmStr(70)") '0115
        '0116        2003-Sep-11追加
        frmAlarmStr(71) = GetStrTbl("frmAlarmStr(71)") '0116
        '0117        2003-Nov-7追加
        frmAlarmStr(72) = GetStrTbl("frmAlarmStr(72)") '0117
        '0118        2003-12-5追加
        frmAlarmStr(73) = GetStrTbl("frmAlarmStr(73)") '0118
        '0120        2004-4-9追加
        frmAlarmStr(74) = GetStrTbl("frmAlarmStr(74)") '0120
        '0121        2014-8-17追加
        frmAlarmStr(75) = GetStrTbl("frmAlarmStr(75)") '0121
        '0122        2016-3-3追加
        frmAlarmStr(76) = GetStrTbl("frmAlarmStr(76)") '0122 xx 1 xx 000 0 1 x x
        frmAlarmStr(77) = GetStrTbl("frmAlarmStr(77)") '0123 xx x xx xx1 0 x x x
        ' Slot 78 is the highest frmAlarmStr index loaded here. The array needs an upper bound of
        ' at least 78, or this assignment raises an index-out-of-range error.
        frmAlarmStr(78) = GetStrTbl("frmAlarmStr(78)") '0124 xx 1 xx 000 0 0 x x

        ' frmAlarmStrAkz is filled from its own key family, separate from frmAlarmStr. The same
        ' number in the two tables therefore refers to two different entries.
        frmAlarmStrAkz(1) = GetStrTbl("frmAlarmStrAkz(1)")
        frmAlarmStrAkz(2) = GetStrTbl("frmAlarmStrAkz(2)")
        frmAlarmStrAkz(3) = GetStrTbl("frmAlarmStrAkz(3)")
        frmAlarmStrAkz(4) = GetStrTbl("frmAlarmStrAkz(4)")
        frmAlarmStrAkz(5) = GetStrTbl("frmAlarmStrAkz(5)")
        frmAlarmStrAkz(6) = GetStrTbl("frmAlarmStrAkz(6)")
        frmAlarmStrAkz(7) = GetStrTbl("frmAlarmStrAkz(7)")
        frmAlarmStrAkz(8) = GetStrTbl("frmAlarmStrAkz(8)")
        frmAlarmStrAkz(9) = GetStrTbl("frmAlarmStrAkz(9)")
        frmAlarmStrAkz(10) = GetStrTbl("frmAlarmStrAkz(10)")
        frmAlarmStrAkz(11) = GetStrTbl("frmAlarmStrAkz(11)")
        frmAlarmStrAkz(12) = GetStrTbl("frmAlarmStrAkz(12)")
        frmAlarmStrAkz(13) = GetStrTbl("frmAlarmStrAkz(13)")
        frmAlarmStrAkz(14) = GetStrTbl("frmAlarmStrAkz(14)")
        frmAlarmStrAkz(15) = GetStrTbl("frmAlarmStrAkz(15)")
        frmAlarmStrAkz(16) = GetStrTbl("frmAlarmStrAkz(16)")
        frmAlarmStrAkz(17) = GetStrTbl("frmAlarmStrAkz(17)")
        frmAlarmStrAkz(18) = GetStrTbl("frmAlarmStrAkz(18)")
        frmAlarmStrAkz(19) = GetStrTbl("frmAlarmStrAkz(19)")
        frmAlarmStrAkz(20) = GetStrTbl("frmAlarmStrAkz(20)")
        frmAlarmStrAkz(21) = GetStrTbl("frmAlarmStrAkz(21)")
        frmAlarmStrAkz(22) = GetStrTbl("frmAlarmStrAkz(22)")
        frmAlarmStrAkz(23) = GetStrTbl("frmAlarmStrAkz(23)")
        frmAlarmStrAkz(24) = GetStrTbl("frmAlarmStrAkz(24)")
        ' Only slots 1 to 25 of frmAlarmStrAkz are filled.
        frmAlarmStrAkz(25) = GetStrTbl("frmAlarmStrAkz(25)")


        '90i 2001-May-12追加。'ウォームアップ暖機運転初期化
        'ウォームアップ暖機運転機能対応によりアラーム画面修正
        frmAlarmStrIMS(1) = GetStrTbl("frmAlarmStrIms(1)")
        ' The keys are spelled frmAlarmStrIms while the array is frmAlarmStrIMS. GetStrTbl
        ' receives the key text written here, not the array name, so the table entries follow the
        ' Ims spelling.
        frmAlarmStrIMS(2) = GetStrTbl("frmAlarmStrIms(2)")
        frmAlarmStrIMS(3) = GetStrTbl("frmAlarmStrIms(3)")
        frmAlarmStrIMS(4) = GetStrTbl("frmAlarmStrIms(4)")
        frmAlarmStrIMS(5) = GetStrTbl("frmAlarmStrIms(5)")
        frmAlarmStrIMS(6) = GetStrTbl("frmAlarmStrIms(6)")
        frmAlarmStrIMS(7) = GetStrTbl("frmAlarmStrIms(7)")
        frmAlarmStrIMS(8) = GetStrTbl("frmAlarmStrIms(8)")
        frmAlarmStrIMS(9) = GetStrTbl("frmAlarmStrIms(9)")
        frmAlarmStrIMS(10) = GetStrTbl("frmAlarmStrIms(10)")
        frmAlarmStrIMS(11) = GetStrTbl("frmAlarmStrIms(11)")
        frmAlarmStrIMS(12) = GetStrTbl("frmAlarmStrIms(12)")
        frmAlarmStrIMS(13) = GetStrTbl("frmAlarmStrIms(13)")
        frmAlarmStrIMS(14) = GetStrTbl("frmAlarmStrIms(14)")
        frmAlarmStrIMS(15) = GetStrTbl("frmAlarmStrIms(15)")
        frmAlarmStrIMS(16) = GetStrTbl("frmAlarmStrIms(16)")
        frmAlarmStrIMS(17) = GetStrTbl("frmAlarmStrIms(17)")
        ' Slot 18 is the last IMS entry loaded. Slots 1 to 18 are filled in order with no gaps,
        ' each from the key with the matching number.
        frmAlarmStrIMS(18) = GetStrTbl("frmAlarmStrIms(18)")

        'ヘルプ
        ToolTip1.SetToolTip(Me.cmdRead, GetStrTblTip("frmAlarm.cmdRead.tooltiptext"))
        ' Tooltips go through GetStrTblTip rather than GetStrTbl, and their keys end in
        ' .tooltiptext. Help text is therefore kept under a different lookup from the captions set
        ' above.
        ToolTip1.SetToolTip(Me.cmdCopyScreen, GetStrTblTip("frmAlarm.cmdCopyScreen.tooltiptext"))
        ToolTip1.SetToolTip(Me.cmdSave, GetStrTblTip("frmAlarm.cmdSave.tooltiptext"))
        ' Only these four buttons get a tooltip here. cmdReadMeaData, cmdReadDriveInfo, lblClick
        ' and the frames receive text but no tooltip from this method.
        ToolTip1.SetToolTip(Me.cmdAlarmClr, GetStrTblTip("frmAlarm.cmdAlarmClr.tooltiptext"))

    End Function

End Class
