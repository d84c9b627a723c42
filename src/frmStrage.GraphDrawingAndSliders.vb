' Draws the measured waveforms, the scale grid and labels, and the cursor label bars, and turns
' axis slider moves into graph panning. CalctGraph sets tGraph's pixel step (sPointInterval) and
' sample step (sTimeInterval). DrawGraphLine walks samples by the sample step while moving right
' by the pixel step, and scales each value with SetScalingData and GetScalingData, which share
' tScale. Drawing is incremental: tIdx.lDrawFin and tIdx.lPicPoint record where the last pass
' stopped, so the next call carries on from there. DrawGraphTrig resets them for a full redraw,
' and DrawLineReDraw repeats that for each frame.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.Drawing
Partial Friend Class frmStrage
	Inherits System.Windows.Forms.Form
	
	'Function Name        : DrawGraphLine
	'Process Summary      : グラフの表示を行う。
	'Parameter Infomation : iDataNum    I/-  フレーム数
	'                       ptGraph     I/- 　ｸﾞﾗﾌ表示情報
	'                       tIdx        I/O ｲﾝﾃﾞｯｸｽ情報
	'					   : bNewColor   I/-  線色判断情報
	Private Function DrawGraphLine(ByRef iDataNum As Short, ByRef ptGraph As typGraphDisp, ByRef tIdx As typIdx, ByRef bNewColor As Boolean) As Integer
		
		Dim wkLine As System.Drawing.Pen
		Dim i, iLineIndex As Short
		Dim sOffset2 As Integer
		Dim lYstart As Integer
		Dim idat As Single
		Dim iDioVisible As Object
		Dim toDispFrame As Object
		Dim jCnt As Object
		Dim bFirstData As Boolean
		Dim bLastDataLine, bDoubleBuffer As Boolean
		Dim lPointPos As Integer
		Dim tempData As typMeasureData
		Dim lIdxDataY2 As Single
		Dim idat2 As Short
		Dim lDataMax As Single
		Dim lIdxData As Single
		Dim ilDataExt As Integer
		Dim iOffset As Integer
		Dim iSpanDio As Short
		Dim bNoCursorTrig As Boolean
		'ペン準備
		wkLine = New System.Drawing.Pen(System.Drawing.Color.Black)
		'測定データ数とインデックスが0の場合、なにもしない
		If itMeaNum = 0 And tIdx.lDataNew = 0 Then
			' With no measurement and no new index there is nothing to draw, and tIdx is left as
			' it was.
			Exit Function
		End If
		tempData = tMea(iDataNum)
		If bDrawCursor = True Then
			' データがグラフの画面上の位置
			ilDataExt = CInt(tempData.iBlankTime / ptGraph.iInterval)
			If ilDataExt > tIdx.lDrawFin Then
				ilDataExt = tIdx.lDrawFin
			End If
			' グラフ始点のデータ数
			iOffset = tempData.iBlankTime - tXRange.tIdx.lDrawFin
			sOffset2 = 0
			If iOffset > 0 Then ' グラフ範囲にデータあり
				' データがグラフの画面上の位置
				lYstart = CInt(tempData.iBlankTime * AXISXUnit / CDbl(VB6.GetItemString(cmbScaleAxsisX, cmbScaleAxsisX.SelectedIndex)))
				If tIdx.lPicPoint < lYstart Then
					Exit Function
				End If
			End If
		Else
			iOffset = tempData.iBlankTime - tXRange.tIdx.lDrawFin
			If iOffset > 0 Then ' グラフ範囲にデータあり
				' グラフ始点のY座標
				sOffset2 = CInt(tempData.iBlankTime * AXISXUnit / CDbl(VB6.GetItemString(cmbScaleAxsisX, cmbScaleAxsisX.SelectedIndex)))
				ilDataExt = 0
			Else
				ilDataExt = CInt(tempData.iBlankTime / ptGraph.iInterval)
			End If
		End If
		bLastDataLine = False
		bDoubleBuffer = False
		'描画範囲を超えている場合はフラグをセット
		If tIdx.lDataNew >= 10000 Then
			bDoubleBuffer = True
		End If
		If bDrawCursor = True Then
			' The target pixel is the current pixel plus the new samples since the last pass,
			' converted to pixels by sPointInterval / sTimeInterval.
			lPointPos = tIdx.lPicPoint + CInt((tIdx.lDataNew - tIdx.lDrawFin) * ptGraph.sPointInterval / ptGraph.sTimeInterval)
		Else
			' A normal pass subtracts half a pixel before CInt rounds. Example: lPicPoint 200, 30
			' new samples, sPointInterval 1, sTimeInterval 2 gives 15 - 0.5 = 14.5, which rounds
			' to 14 (pixel 214). A cursor redraw gives 215.
			lPointPos = tIdx.lPicPoint + CInt(((tIdx.lDataNew - tIdx.lDrawFin) * ptGraph.sPointInterval) / ptGraph.sTimeInterval - 0.5)
		End If
		' iLineIndex is the last pixel this pass reaches. Reaching the graph's right edge clamps
		' it to XPOINTtotal - 1 and sets bLastDataLine.
		If lPointPos >= XPOINTtotal - 1 Then
			iLineIndex = XPOINTtotal - 1
			bLastDataLine = True
		Else
			iLineIndex = lPointPos Mod XPOINTtotal
		End If
		'アナログチャンネルのグラフを描画する
		For i = 0 To 19
			' Covers analog channels 0 to 19. A normal pass uses each channel's bDisp; a cursor
			' redraw uses the tCursorRedraw snapshot saved at the end of the last normal pass.
			If (bDrawCursor = False And tempData.ch(i).bDisp = True) Or (bDrawCursor = True And tCursorRedraw.iMeaVisible(i) = 1) Then
				picGraph_ctrl.ForeColor = ColorTranslator.FromOle(lLineColor(i).lNew)
				If bDrawCursor = True Then
					'データの拡大率を設定する
					Call SetScalingData(CSng(tCursorRedraw.iMeaSpan(i) / 1.0#) * tZoomY.sZoomSpan, tCursorRedraw.iMeaOffset(i))
				Else
					'データの拡大率を設定する
					Call SetScalingData(CSng(txtMeasureSpan(i) / 1.0#) * tZoomY.sZoomSpan, txtMeasureOffset(i))
				End If
				If bNewColor = True Then
					'色を変える
					picGraph_ctrl.ForeColor = ColorTranslator.FromOle(lLineColor(i).lNew)
				Else
					'色をもどす
					picGraph_ctrl.ForeColor = ColorTranslator.FromOle(lLineColor(i).lOld)
				End If
				wkLine.Width = 2
				wkLine.Color = picGraph_ctrl.ForeColor
				'インデックスをセットする
				lDataMax = tIdx.lDrawFin - ilDataExt
				With tempData.ch(i)
					'グラフの開始ﾃﾞｰﾀを取得
					If lDataMax - ptGraph.sTimeInterval <= 0 Then
						lIdxDataY2 = .iData(0)
					Else
						lIdxDataY2 = .iData(lDataMax - ptGraph.sTimeInterval)
					End If
					idat2 = GetScalingData(lIdxDataY2) '描画のためのデータ拡大
					lYstart = tIdx.lPicPoint + sOffset2
					bFirstData = False
					' Each step draws from the previous pixel at the previous value to lIdxData at
					' sample lDataMax, then advances one sample step. Example: start 0, iLineIndex
					' 6, pixel step 2 visits pixels 0, 2, 4 and 6. lIdxData then ends at 8, one
					' step past the last pixel drawn.
					For lIdxData = tIdx.lPicPoint To iLineIndex Step ptGraph.sPointInterval
						Call picGraph_DrawLine(wkLine, CShort(lIdxData - ptGraph.sPointInterval) + sOffset2, GetScalingData(lIdxDataY2), CShort(lIdxData) + sOffset2, GetScalingData(.iData(lDataMax)))   ' 描画
						lIdxDataY2 = .iData(lDataMax)
						bFirstData = True
						lDataMax = lDataMax + ptGraph.sTimeInterval
					Next lIdxData
					' If the loop never ran, one segment joins the start point to the value one
					' sample back. Otherwise the trace is extended one step right at the last
					' sample's level, because iData(lDataMax - sTimeInterval) is the value just
					' stored in lIdxDataY2.
					If bFirstData = False Then
						Call picGraph_DrawLine(wkLine, lYstart, idat2, CShort(lIdxData - ptGraph.sPointInterval) + sOffset2, GetScalingData(.iData(lDataMax - ptGraph.sTimeInterval)))   ' 描画
					Else
						Call picGraph_DrawLine(wkLine, CShort(lIdxData) + sOffset2, GetScalingData(lIdxDataY2), CShort(lIdxData - ptGraph.sPointInterval) + sOffset2, GetScalingData(.iData(lDataMax - ptGraph.sTimeInterval)))   ' 描画
					End If
				End With
			End If
		Next i
		'DIOチャンネルのグラフを描画する
		For iDioVisible = 0 To 8 Step +1
			'表示に設定されているか、カーソルデータの表示に設定されているか
			If (bDrawCursor = False And chkDioVisible(iDioVisible) = 1) Or (bDrawCursor = True And tCursorRedraw.iDioVisible(iDioVisible) = 1) Then
				'インデックスをセットする
				lDataMax = tIdx.lDrawFin - ilDataExt
				' Each visible DIO trace n (0 to 8) is drawn from bit n of channel 19's data, with
				' its colour chosen by bNewColor as for the analog traces.
				If bNewColor = True Then
					'色を変える
					picGraph_ctrl.ForeColor = ColorTranslator.FromOle(lLineColor(iDioVisible).lNew)
				Else
					'色をもどす
					picGraph_ctrl.ForeColor = ColorTranslator.FromOle(lLineColor(iDioVisible).lOld)
				End If
				'ペンを準備
				wkLine.Width = 2
				wkLine.Color = picGraph_ctrl.ForeColor
				' DIO traces are scaled by the Y zoom span alone. The "on" level is the trace's
				' span times 10 in data units, and its offset sets the vertical position.
				If bDrawCursor = True Then
					'データの拡大率を設定する
					Call SetScalingData(tZoomY.sZoomSpan, tCursorRedraw.iDioOffset(iDioVisible))
					'データのライン間隔を設定する
					iSpanDio = tCursorRedraw.iDioSpan(iDioVisible) * 10
				Else
					'データの拡大率を設定する
					Call SetScalingData(tZoomY.sZoomSpan, txtDioOffset(iDioVisible))
					'データのライン間隔を設定する
					iSpanDio = CShort(txtDioSpan(iDioVisible)) * 10
				End If
				'グラフの開始ﾃﾞｰﾀを取得
				idat = 0
				' The starting level is iSpanDio when dorveLix.CmpBit returns True for this
				' trace's bit of the first sample; otherwise it is 0.
				If dorveLix.CmpBit(CInt(tempData.ch(19).iData(lDataMax)), CShort(iDioVisible)) = True Then
					idat = iSpanDio
				End If
				With tempData.ch(19)
					lIdxDataY2 = idat
					idat2 = GetScalingData(lIdxDataY2)
					lYstart = tIdx.lPicPoint + sOffset2
					'描画の起点
					Call picGraph_DrawLine(wkLine, lYstart, idat2, lYstart, idat2)
					For lIdxData = tIdx.lPicPoint To iLineIndex Step ptGraph.sPointInterval
						idat = 0
						'1ならOnを表示　グラフの値が0だった場合にスケールに値が入らないための対策
						If dorveLix.CmpBit(CInt(.iData(lDataMax)), CShort(iDioVisible)) = True Then
							idat = iSpanDio
						End If
						' Lines are drawn only when the level changes. A flat run goes from
						' lYstart to the previous pixel, then a segment moves to the new level
						' over one pixel step. Example: levels 0, 0, 1 at pixels 0, 2, 4 give a
						' flat run from 0 to 2, a rise from 2 to 4, and a new run starting at 4.
						If lIdxDataY2 <> idat Then
							'前の値と異なっていたらラインを描画
							Call picGraph_DrawLine(wkLine, lYstart, idat2, CShort(lIdxData - ptGraph.sPointInterval) + sOffset2, GetScalingData(lIdxDataY2))   ' 描画
							Call picGraph_DrawLine(wkLine, CShort(lIdxData - ptGraph.sPointInterval) + sOffset2, GetScalingData(lIdxDataY2), CShort(lIdxData) + sOffset2, GetScalingData(idat))   ' 描画
							lIdxDataY2 = idat
							' The next flat piece starts at this step.
							lYstart = CShort(lIdxData) + sOffset2
							idat2 = GetScalingData(idat)
						End If
						lDataMax = lDataMax + ptGraph.sTimeInterval
					Next lIdxData
					idat = 0
					'1ならOnを表示　グラフの値が0だった場合にスケールに値が入らないための対策
					If dorveLix.CmpBit(CInt(.iData(lDataMax - ptGraph.sTimeInterval)), CShort(iDioVisible)) = True Then
						idat = iSpanDio
					End If
					' A flat piece at the last sample's level closes the trace from the last step.
					Call picGraph_DrawLine(wkLine, lYstart, idat2, CShort(lIdxData - ptGraph.sPointInterval) + sOffset2, GetScalingData(idat))  ' 描画
				End With
			End If
		Next iDioVisible
		' Both positions step back one step from where the loop ended, so the next call resumes at
		' the last sample read and the last pixel drawn.
		tIdx.lDrawFin = lDataMax - ptGraph.sTimeInterval 'インデックス更新
		tIdx.lPicPoint = lIdxData - ptGraph.sPointInterval
		'ここでバックグラウンドへ描画したグラフをアクティブへコピーしてる
		bContinuePicClr = False
		' When the index reached 10000 or the trace hit the right edge during a sampling run, mode
		' index 3 starts again from the left. It zeroes the indices and each channel's lDataCount.
		' Mode index 4 only suppresses the trigger cursor.
		If giSamplingState = enmCommuState.SAMPLING_Run Then
			If bDoubleBuffer Or bLastDataLine Then
				If cmbSampleMode.SelectedIndex = 3 Then
					tIdx.lPicPoint = 0
					tIdx.lDataNew = 0
					tIdx.lDrawFin = 0
					For i = 0 To 19
						tempData.ch(i).lDataCount = 0
					Next i
				ElseIf cmbSampleMode.SelectedIndex = 4 Then
					bNoCursorTrig = True
				End If
			End If
		End If
		If tCursorTrigPos.bVisible = True And bNoCursorTrig = False Then
			Call DrawCursorTrig()
		End If
		tIdx.lDataPre = tIdx.lDataNew
		' After a normal pass, the current spans, offsets and visibility are saved to
		' tCursorRedraw so that a cursor redraw scales the same way. The analog loop stops one
		' below UBound of txtMeasureSpan; the DIO loop includes UBound of txtDioSpan.
		If bDrawCursor = False Then
			toDispFrame = UBound((txtMeasureSpan))
			With tCursorRedraw
				For jCnt = 0 To toDispFrame - 1 Step +1
					.iMeaSpan(jCnt) = CShort(txtMeasureSpan(jCnt))
					.iMeaOffset(jCnt) = CShort(txtMeasureOffset(jCnt))
					.iMeaVisible(jCnt) = If(tempData.ch(jCnt).bDisp, 1, 0)
				Next jCnt
				toDispFrame = UBound((txtDioSpan))
				For jCnt = 0 To toDispFrame Step +1
					.iDioSpan(jCnt) = CShort(txtDioSpan(jCnt))
					.iDioOffset(jCnt) = CShort(txtDioOffset(jCnt))
					.iDioVisible(jCnt) = chkDioVisible(jCnt)
				Next jCnt
			End With
		End If
		Call SetPicGraph_ctrl()
	End Function
	
	'Function Name        : DrawLineReDraw
	'Process Summary      : ライン(リアルタイム)データの再描画（１面）
	'                       1面分のデータの再描画
	'Parameter Infomation : lIdxDataStart param I/- データ開始位置
	Private Sub DrawLineReDraw(ByRef lIdxData As Integer, ByRef bOverWrite As Boolean, ByRef bClr As Boolean)
		Dim jCnt As Short
		Dim bLastDataLine As Boolean
		
		'--------------------------------------------------------------------------------
		
		'測定データ数とインデックスが0の場合、なにもしない
		If itMeaNum = 0 And tIdx.lDataNew = 0 Then Exit Sub
		
		' Clearing is done once, before any frame is drawn.
		If bClr = True Then
			'描画エリアのクリア
			Call ClearPicture() '描画ピクチャーのクリア
		End If
		
		
		' With overwrite, frames 0 through itMeaNum are drawn in order with a progress dialog.
		' Only frame itMeaNum - 1 gets the new colours. Example: itMeaNum 3 draws frames 0 to 3,
		' and frame 2 is drawn in the new colours. Without overwrite, only frame itMeaNum is
		' drawn, in the new colours.
		If bOverWrite = True Then
			gWaitDlg.cmdCancel.Visible = False
			Dim stOldState As Boolean
			' Saves the timer state so it can be restored after the loop; the Cancel button is
			' hidden while frames are drawn.
			stOldState = gWaitDlg.Timer1.Enabled
			For jCnt = 0 To itMeaNum
				'時間更新
				Call gWaitDlg.Initialize(frmStrageStr(15), itMeaNum + 1)
				If gWaitDlg.Visible = True Then Call gWaitDlg.SetProgress(jCnt + 1)
				bLastDataLine = False
				If jCnt = itMeaNum - 1 Then bLastDataLine = True
				Call DrawGraphTrig(jCnt, lIdxData, bLastDataLine)
			Next jCnt
			
			If gWaitDlg.Visible = True Then Call gWaitDlg.SetProgress(100)
			gWaitDlg.Timer1.Enabled = stOldState
			gWaitDlg.cmdCancel.Visible = True
			gWaitDlg.CloseEx()
		Else
			Call DrawGraphTrig(itMeaNum, lIdxData, True)
		End If
	End Sub
	
	'Function Name        : グラフ、波形、測定結果を描画する
	'Process Summary      : グラフ、波形、測定結果を描画する
	'Parameter Infomation : iDataNum I/- ﾌﾚｰﾑ数
	Private Sub DrawGraphTrig(ByRef iDataNum As Short, ByRef lIdxData As Integer, ByRef bNewColor As Boolean)
		' Starting at pixel 0 from sample lIdxData makes DrawGraphLine draw a whole frame from the
		' left edge. Because tIdx is passed ByRef, its updates land in the form's tIdx.
		tIdx.lPicPoint = 0
		tIdx.lDrawFin = lIdxData
		Call DrawGraphLine(iDataNum, tGraph, tIdx, bNewColor)
	End Sub
	
	'Function Name        : PicInfoDraw
	'Process Summary      : カーソル表示バーを描画する
	'Parameter Infomation : -
	Private Sub PicInfoDraw()
		Dim i As Short
		Dim fX As Single
		Dim fY As Single
		Dim pic As System.Windows.Forms.PictureBox
		' X-axis cursor labels go on PicInfo_ctrl at the cursor position, and Y-axis labels go on
		' picInfoY_ctrl raised by a quarter of the font height. The trigger cursor label, if
		' visible, is written on PicInfo_ctrl last.
		Call PicInfoClr()
		PicInfo_ctrl.ForeColor = CURSOR_ColorOff
		
		For i = 0 To UBound(tCursor)
			If tCursor(i).bVisible = True Then
				If tCursor(i).bXAxis = True Then
					pic = PicInfo_ctrl
					fX = tCursor(i).iPos + (picGraph_ctrl.Size.Width * -4) / 10001
					fY = -pic.ClientRectangle.Height
				Else
					pic = picInfoY_ctrl
					fX = 0
					fY = tCursor(i).iPos - fnt.Height / 4
				End If
				pic.ForeColor = ColorTranslator.FromOle(tCursor(i).lColor)
				Call picInfo_DrawString(tCursor(i).sStr, fnt, System.Drawing.Brushes.Black, fX, fY)
			End If
		Next i
		If tCursorTrigPos.bVisible = True Then
			PicInfo_ctrl.ForeColor = CURSOR_ColorOff
			fX = tCursorTrigPos.iPos + (picGraph_ctrl.Width * -4) / 10001
			fY = -PicInfo_ctrl.Height
			Call picInfo_DrawString(tCursorTrigPos.sStr, fnt, System.Drawing.Brushes.Black, fX, fY)
		End If
	End Sub
	
	'Function Name        : PicInfoClr
	'Process Summary      : カーソル表示バーを消去する
	'Parameter Infomation : -
	Private Sub PicInfoClr()
		' Clears the backing surfaces and reassigns their bitmaps so that the label bars show the
		' cleared images.
		picInfo.Clear(System.Drawing.SystemColors.Control)
		PicInfo_ctrl.Image = Bit_picInfo
		picInfoY.Clear(System.Drawing.SystemColors.Control)
		picInfoY_ctrl.Image = Bit_picInfoY
	End Sub
	
	'Function Name        : DrawScaleLine
	'Process Summary      : スケールライン表示する
	'Parameter Infomation : -
	Private Sub DrawScaleLine()
		Dim wkLine As System.Drawing.Pen
		Dim position As Object
		Dim i As Object
		Dim YOffsetNum As Short
		Dim XOffsetNum As Object
		wkLine = New System.Drawing.Pen(System.Drawing.Color.Black)
		wkLine.Width = 1
		wkLine.Color = COLORScale
		'スケール(X軸)の表示間隔をセットする
		iXScalePointInterval = 100
		' Vertical lines are 100 units apart. Example: XPOINTtotal 10000 gives 100, so lines are
		' drawn at 100 through 9900. Horizontal lines run from -1000 to 5900 across 0 to
		' XPOINTtotal, with XOffsetNum reused as the upper loop bound.
		XOffsetNum = (10 * XPOINTtotal) \ 1000
		For i = 1 To XOffsetNum - 1
			position = iXScalePointInterval * i
			Call picGraph_DrawLine(wkLine, CLng(position), -1000, CLng(position), 6000) 'X軸のグラフを作る
		Next i
		'スケール(Y軸)の表示間隔をセットする
		iYScalePointInterval = 100
		YOffsetNum = -10
		XOffsetNum = 60L
		For i = YOffsetNum To XOffsetNum - 1
			position = iYScalePointInterval * i
			Call picGraph_DrawLine(wkLine, 0, CLng(position), XPOINTtotal, CLng(position)) 'Y軸のグラフを作る
		Next i
	End Sub
	
	''' <summary>
	''' X labels are placed every 500 pixels with their right edge at the tick, clamped at 0. The
	''' last label value goes to CalcGraphXMax. Y labels step down from the top value by twice the Y
	''' scale every 200 pixels, 36 labels in all. Example: scale 0.1 without zoom gives labels from
	''' 6.0 down to -1.0.
	''' </summary>
	Private Sub DrawScaleStr()
		Dim i As Object
		Dim iPos As Short
		Dim YOffsetNum, XOffsetNum, YLineNum, XLineNum As Short
		Dim sXScaleIncrement As Single
		Dim sYScaleIncrement As Single
		Dim spriX As Single
		Dim sprintY As Single
		Dim sAxisYTempMax As Single
		Dim g As System.Drawing.Graphics = CreateGraphics()
		picScaleX.Clear(System.Drawing.SystemColors.Control) '表示されている目盛りを消去する
		picScaleX_ctrl.Image = Bit_picScaleX
		picScaleY.Clear(System.Drawing.SystemColors.Control) '表示されている目盛りを消去する
		picScaleY_ctrl.Image = Bit_picScaleY
		'スケール(X軸)の表示間隔をセットする
		XOffsetNum = 500
		XLineNum = CShort(XPOINTtotal / XOffsetNum)
		' The X increment is the selected item's data times 5, divided by the X zoom span.
		sXScaleIncrement = VB6.GetItemData(cmbScaleAxsisX, cmbScaleAxsisX.SelectedIndex) * 5 / tZoomX.sSpan
		sAxisXTop = sAxisXInitValue
		
		For i = 0 To XLineNum
			iPos = CShort(sAxisXTop + sXScaleIncrement * i)
			
			spriX = i * XOffsetNum - g.MeasureString(CStr(iPos), picScaleX_ctrl.Font).Width()
			If spriX < 0 Then
				spriX = 0
			End If
			sprintY = -picScaleX_ctrl.Height
			Call picScaleX_DrawString(CStr(iPos), fnt, System.Drawing.Brushes.Black, spriX, sprintY)
		Next i
		Call CalcGraphXMax(iPos)
		'スケール(Y軸)の表示間隔をセットする
		XOffsetNum = 200
		YLineNum = CShort(7000 / XOffsetNum)
		sYScaleIncrement = CDbl(VB6.GetItemString(cmbScaleAxsisY, cmbScaleAxsisY.SelectedIndex)) * 2
		'スケール基準電圧
		YOffsetNum = 60 '中点は6Vに設定
		' The top Y label value is 60 times the scale, or tZoomY.sPicTopPer when Y zoom is on. It
		' is also saved for scrolling.
		If tZoomY.bEnable = False Then
			sAxisYTempMax = 60 * CDbl(VB6.GetItemString(cmbScaleAxsisY, cmbScaleAxsisY.SelectedIndex))
		Else
			sAxisYTempMax = tZoomY.sPicTopPer
		End If
		sAxisYTop = sAxisYTempMax
		tZoomY.sPrePerTop = sAxisYTempMax ' 画面スクロール前のスケール基準電圧
		For i = 0 To YLineNum
			iPos = sYScaleIncrement * i
			spriX = 0
			sprintY = lpicScaleY_lY2 - i * XOffsetNum
			Call picScaleY_DrawString(StrAlignRight(sAxisYTempMax - sYScaleIncrement * i, "###0.0"), fnt, System.Drawing.Brushes.Black, spriX, sprintY)
		Next i
	End Sub
	
	'Function Name        : CalctGraph
	'Process Summary      : 表示グラフデータの計算をする
	'Parameter Infomation : bSetClr   I/-  消去設定
	Private Sub CalctGraph(ByRef bSetClr As Boolean)
		With tGraph
			' sXRange is the selected X scale divided by AXISXUnit, and iInterval is the sample
			' interval converted by UNIT_MS2SEC.
			.sXRange = CDbl(VB6.GetItemString(cmbScaleAxsisX, cmbScaleAxsisX.SelectedIndex)) / AXISXUnit 'X軸の範囲
			If bSetClr Then
				.iInterval = CInt(txtSampleInterval.Text) * UNIT_MS2SEC '描画間隔
			Else
				.iInterval = CInt(txtSampleInterval.Text) * UNIT_MS2SEC '描画間隔
			End If
			'グラフの表示性能（1時間データ数のＸ軸に対する割合）
			.sPointInterval = .iInterval / .sXRange 'データプロット間隔
			If .sPointInterval <= 1 Then
				.sPointInterval = 1
			End If
			'データプロット点数（１時間データ数のＸ軸に対する割合）
			.sTimeInterval = .sXRange / .iInterval 'データ描画間隔
			If .sTimeInterval <= 1 Then
				.sTimeInterval = 1
			End If
		End With
	End Sub
	
	'Function Name        : 文字列を右詰に変換する
	'Process Summary      : 文字列を右詰に変換する
	'Parameter Infomation : fdata    I/-  そうてデータ
	'                     : sFormat  I/-  表示フォーマット
	Private Function StrAlignRight(ByRef fData As Single, ByRef sFormat As String) As String
		Dim sTmp As String
		Dim lMojiNum As Short
		Dim LenFormat As Short
		
		' Pads on the left with spaces to the length of the format string. A value too long for it
		' becomes all '#'. Example: 12.5 with "###0.0" gives "  12.5", and -1234.5 gives "######".
		sTmp = VB6.Format(fData, sFormat)
		lMojiNum = Len(sTmp)
		LenFormat = Len(sFormat)
		'もとのデータが多い場合
		If lMojiNum > LenFormat Then
			StrAlignRight = New String("#", LenFormat)
			Exit Function
		Else
			StrAlignRight = New String(" ", LenFormat - lMojiNum) & sTmp
		End If
	End Function
	
	'Function Name        : sldAxisY.ValueChanged
	'Process Summary      : Y軸スライダータッチ
	'Parameter Infomation : -
	Private Sub sldAxisY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sldAxisY.ValueChanged
		' Resets the slider range, then shifts the Y view to the new value; the Scroll handler
		' below does the same.
		Call SetSldAxisYMax()
		Call GraphShiftY(0, 0, sldAxisY.Value)
	End Sub
	
	
	'Function Name        : sldAxisY.Scroll
	'Process Summary      : Y軸スクロール中
	'Parameter Infomation : newScrollValue as Integer 新しいスクロール値
	Private Sub sldAxisY_Scroll_Renamed(ByVal newScrollValue As Integer)
		Call SetSldAxisYMax()
		Call GraphShiftY(0, 0, newScrollValue)
	End Sub
	
	
	
	'Function Name        : sldAxisX.ValueChanged
	'Process Summary      : X軸スライダータッチ
	'Parameter Infomation : -
	Private Sub sldAxisX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sldAxisX.ValueChanged
		Dim iSliderValue As Short
		iSliderValue = sldAxisX.Value
		' With top and total both 1000, GraphShiftX's overSize equals the slider value. The value
		' is then written back to the slider.
		Call GraphShiftX(1000, 1000, iSliderValue)
		sldAxisX.Value = iSliderValue
	End Sub


	'Function Name        : sldAxisX.Scroll
	'Process Summary      : X軸スクロール中
	'Parameter Infomation : newScrollValue as Integer 新しいスクロール値
	Private Sub sldAxisX_Scroll_Renamed(ByVal newScrollValue As Integer)
		Call GraphShiftX(1000, 1000, newScrollValue)
	End Sub
	
	'Function Name        : sldAxisX.sGotFocus
	'Process Summary      : X軸にフォーカスがセットされた
	'Parameter Infomation : -
	Private Sub sldAxisX_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles sldAxisX.Enter
		' miFocus holds the TabIndex of the focused slider, and the Leave handlers reset it to 0.
		miFocus = sldAxisX.TabIndex
		Debug.Print("sldAxisX_GotFocus")
	End Sub
	
	'Function Name        : sldAxisX.LostFocus
	'Process Summary      : X軸からフォーカスが外れた
	'Parameter Infomation : -
	Private Sub sldAxisX_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles sldAxisX.Leave
		miFocus = 0
		Debug.Print("sldAxisX_LostFocus")
	End Sub
	
	'Function Name        : sldAxisY.sGotFocus
	'Process Summary      : Y軸にフォーカスがセットされた
	'Parameter Infomation : -
	Private Sub sldAxisY_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles sldAxisY.Enter
		miFocus = sldAxisY.TabIndex
		Debug.Print("sldAxisY_GotFocus")
	End Sub
	
	'Function Name        : sldAxisY.LostFocus
	'Process Summary      : Y軸からフォーカスが外れた
	'Parameter Infomation : -
	Private Sub sldAxisY_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles sldAxisY.Leave
		miFocus = 0
		Debug.Print("sldAxisY_LostFocus")
	End Sub
	
	Private Sub SetSldAxisXMax(ByRef lDataNum As Integer)
		Dim iPoint As Integer
		If tZoomX.bEnable = True Then
			' With X zoom on, samples before the zoom's first sample are excluded. This changes
			' the caller's variable because the parameter is ByRef.
			lDataNum = lDataNum - tZoomX.lFirstDataNum
		End If
		iPoint = DataNum2Point(lDataNum)
		If iPoint > 10001 Then
			iPoint = 10001
		End If
		' The slider is enabled only past 1000 pixels, and its maximum is offset by LargeChange -
		' 1. Example: 3000 pixels with LargeChange 100 give a maximum of 2099.
		If iPoint > 1000 Then
            'スライダーの表示範囲を決める
            sldAxisX.Enabled = True
            sldAxisX.Maximum = iPoint - 1000 + sldAxisX.LargeChange - 1
        Else
            'スライダーの表示範囲を決める
            sldAxisX.Maximum = 0 + sldAxisX.LargeChange - 1
            sldAxisX.Value = 0
            sldAxisX.Enabled = False
        End If
    End Sub
	
    Private Function DataNum2Point(ByRef lDataNum As Integer) As Integer
        ' Converts samples to pixels. Example: 500 samples with pixel step 2 and sample step 1
        ' give 1000.
        DataNum2Point = lDataNum * tGraph.sPointInterval / tGraph.sTimeInterval
    End Function
	
	
	'Function Name        : SetSldAxisYMax
	'Process Summary      : Y軸スライダーの表示範囲を設定する
	'Parameter Infomation : -
	Private Sub SetSldAxisYMax()
		Dim fZoomYSpan As Single
		fZoomYSpan = 10 / CDbl(VB6.GetItemString(cmbScaleAxsisY, cmbScaleAxsisY.SelectedIndex))
		'スライダーの表示範囲を決める
		sldAxisY.Minimum = 0
		'スライダーの表示範囲を決める
		sldAxisY.Maximum = 6000 + sldAxisY.LargeChange - 1
	End Sub
	
	'Function Name        : SetScalingData
	'Process Summary      : データを描画するスケールを計算する
	'Parameter Infomation : -
	Private Function SetScalingData(ByRef sSpan As Single, ByRef sOffset As Single) As Integer
		' The span is scaled by 10 divided by the selected Y scale. The offset becomes offset /
		' (scale × 10) × 1000 before l2MidOffset is subtracted. Example: scale 1, span 1, offset 2
		' give sSpan 10 and 200 before the subtraction.
		tScale.sSpan = CSng(sSpan * 10.0! / CDbl(VB6.GetItemString(cmbScaleAxsisY, cmbScaleAxsisY.SelectedIndex)))
		tScale.iOffset = (sOffset / CShort(CShort(VB6.GetItemString(cmbScaleAxsisY, cmbScaleAxsisY.SelectedIndex)) * 10) * 1000) - tZoomY.l2MidOffset
	End Function
	
	'Function Name        : GetScalingData
	'Process Summary      : データを描画するスケールを計算する
	'Parameter Infomation : iData  I/- データ
	Private Function GetScalingData(ByRef iData As Single) As Integer
		' Maps a data value to a graph y coordinate using the current tScale.
		GetScalingData = tScale.sSpan * iData + tScale.iOffset
	End Function
	
	
	'Function Name        : データを描画する位置を左右にシフトする
	'Process Summary      : データを描画する位置を左右にシフトする
	'Parameter Infomation : lTopIdx I/- 一面目の位置
	'                       iTotal I/- 全体幅
	'                     : iShift I/- シフト幅
	Private Sub GraphShiftX(ByRef lTopIdx As Integer, ByRef iTotal As Short, ByRef iShift As Short)
        Dim overSize As Object
        Dim lIdx As Integer
        Dim sDotPerTime As Single
        ' A negative overSize pins the graph at the left. An index past XPOINTtotal clamps to the
        ' last full view. Otherwise the graph moves left by overSize times the width per 1000, in
        ' twips converted to pixels; the scale and info bars follow.
        lIdx = lTopIdx + iShift
        overSize = lIdx - iTotal
        sDotPerTime = lGraphVisibleWidthX / 1000
        If overSize < 0 Then
            picGraph_ctrl.Left = 0
        ElseIf XPOINTtotal < lIdx Then
            picGraph_ctrl.Left = VB6.TwipsToPixelsX(-(XPOINTtotal - iTotal) * sDotPerTime)
        Else
            picGraph_ctrl.Left = VB6.TwipsToPixelsX(-overSize * sDotPerTime)
        End If
        picScaleX_ctrl.Left = picGraph_ctrl.Left
        PicInfo_ctrl.Left = picGraph_ctrl.Left '20100706　追加
    End Sub
End Class
