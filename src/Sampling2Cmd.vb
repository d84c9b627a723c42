''' <summary>
''' サンプリング関連の送受信データ文字列を生成します.
''' </summary>
Class Sampling2Cmd

    '// Const
    '// --------------------------------------------------------------------

    '// <<CHANNEL>>チャンネル数
    Const CHANNEL_NUM As Short = 7

    ' =================================================================
    '                        CMD : CMDDataSetting
    ' -----------------------------------------------------------------
    ' 3 (n - 1) + 1(データ取得アドレス)
    ' 3 (n - 1) + 2(サンプリング時間)
    ' 3 (n - 1) + 3(間引き精度)
    ' =================================================================
    Const CMDDataSetting As String = "GS"

    ''' <summary>
    ''' Trigger command prefix, placed in sTrig(0) by Initialize.
    ''' </summary>
    Const CMDTrig As String = "GT"

    ''' <summary>
    ''' Shared prefix of both the sampling start string and the stop string.
    ''' </summary>
    Const CMDSamplingStart As String = "GC"

    '//
    '// <<AVE_OffAddNum>>アベレージングオフ時に所定アドレスに加算する値
    '//
    Const AVE_OffAddNum As Short = 4
    ''' <summary>
    ''' Holds 22 pieces. Index 0 is the GS prefix, and each channel iCh from 0 to 6 owns indexes
    ''' 3*iCh+1 to 3*iCh+3; channel 2, for example, uses 7, 8 and 9.
    ''' </summary>
    Dim sDataSetting(21) As String
    ''' <summary>
    ''' Holds 11 pieces. Index 0 is the GT prefix, and trigger iTrigNum 0 or 1 owns indexes
    ''' 5*iTrigNum+1 to 5*iTrigNum+5.
    ''' </summary>
    Dim sTrig(10) As String
    Dim sSamplingStart As String
    ''' <summary>
    ''' 各チャンネルのアベレージングOFFによる,アドレスオフセットのために配列で保持する
    ''' </summary>
    Dim iAveOff(6) As Short

    ''' <summary>
    ''' Members are offsets inside one channel's three-slot group. DATASettingNum is the stride and
    ''' shares the value 3 with the last offset.
    ''' </summary>
    Private Enum enmDataSetting
        DATASettingData = 1
        DATASettingSAMPLINGInterval = 2
        DATASettingMAbiki = 3
        DATASettingNum = 3
    End Enum

    ' =================================================================
    '                        CMD : CMDTrig
    ' -----------------------------------------------------------------
    '    トリガ1件あたり5フィールド
    '     #1  チャンネル
    '     #2  トリガ条件
    '     #3  トリガエッジ
    '     #4  0固定
    '     #5  データ値 : 2Byte(4文字, 16進)
    ' =================================================================

    Private Enum enmTrig
        TRIGCh = 1
        TRIGOperation = 2
        TRIGEdge = 3
        TRIGSpace = 4
        TRIGValue = 5
        TRIGNum = 5
    End Enum


    ''' <summary>
    ''' Must run before the Get methods, because Join treats an unset element as empty and the
    ''' string would then lack its prefix.
    ''' </summary>
    Public Sub Initialize()
        sDataSetting(0) = CMDDataSetting
        sTrig(0) = CMDTrig
    End Sub

    Public Sub SetData(ByRef iCh As Short, ByRef iData As Short)
        ' Padded or cut to two characters: 5 becomes 05 and 123 becomes 23.
        sDataSetting(enmDataSetting.DATASettingNum * iCh + enmDataSetting.DATASettingData) = Right("00" & CStr(iData), 2)
    End Sub

    Public Sub SetMabikiPrecision(ByRef iCh As Short, ByRef iMabikiPrecision As Short)
        ' No padding, so this field is one character only for values 0 to 9.
        sDataSetting(enmDataSetting.DATASettingNum * iCh + enmDataSetting.DATASettingMAbiki) = CStr(iMabikiPrecision)
    End Sub

    Public Sub SetSamplingInterval(ByRef iTime As Short)
        Dim iCnt As Short
        For iCnt = 0 To 6
            ' Here + with a String and a number adds numerically, so iTime 10 with averaging off
            ' for that channel yields 14, not 104. AveragingOff therefore has to be called before
            ' this for the offset to apply.
            sDataSetting(enmDataSetting.DATASettingNum * iCnt + enmDataSetting.DATASettingSAMPLINGInterval) = CStr(iTime) + iAveOff(iCnt)
        Next iCnt
    End Sub

    Public Sub AveragingOff(ByRef iCh As Short, ByRef bAveOFF As Boolean)
        ' Reset first so that turning averaging back on restores the zero offset.
        iAveOff(iCh) = 0
        If (bAveOFF = True) Then
            iAveOff(iCh) = AVE_OffAddNum
        End If
    End Sub
    ''' <summary>
    ''' データ設定コマンド文字列を返します.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetDataSettingStr() As String
        GetDataSettingStr = Join(sDataSetting, "")
    End Function


    Public Sub SetTrig(ByRef iTrigNum As Short, ByRef iCh As Short, ByRef iOperation As Short, ByRef iEdge As Short, ByRef iValue As Short)
        sTrig(enmTrig.TRIGNum * iTrigNum + enmTrig.TRIGCh) = CStr(iCh)
        sTrig(enmTrig.TRIGNum * iTrigNum + enmTrig.TRIGOperation) = CStr(iOperation)
        'トリガエッジ文字変換
        sTrig(enmTrig.TRIGNum * iTrigNum + enmTrig.TRIGEdge) = CStr(iEdge)
        'データ前は必ず0
        sTrig(enmTrig.TRIGNum * iTrigNum + enmTrig.TRIGSpace) = "0"
        ' Hex of a Short gives at most four digits, so this left-pads with zeros: 255 gives 00FF
        ' and -1 gives FFFF.
        sTrig(enmTrig.TRIGNum * iTrigNum + enmTrig.TRIGValue) = Right("0000" & Hex(iValue), 4)
    End Sub

    Public Function GetTrigStr() As String
        GetTrigStr = Join(sTrig, "")
    End Function

    Public Sub SetSamplingStartJouken(ByRef iTrigSel As Short, ByRef iPreTrig As Short)
        ' For example, iTrigSel 1 and iPreTrig 100 give GC100064.
        sSamplingStart = CMDSamplingStart & iTrigSel & "0" & Right("0000" & Hex(iPreTrig), 4)
    End Sub

    Public Function GetSamplingStopStr() As String
        ' Stop is the start prefix followed by six zeros, the same length as a start string whose
        ' trigger selection is one digit.
        GetSamplingStopStr = CMDSamplingStart & "000000"
    End Function

    Public Function GetSamplingStartStr() As String
        ' Returns Nothing until SetSamplingStartJouken has been called.
        GetSamplingStartStr = sSamplingStart
    End Function

End Class
