Partial Friend Class frmMeaContinuous
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで使用するコード "

	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Me._Label2_12 = New System.Windows.Forms.Label()
        Me._Label1_13 = New System.Windows.Forms.Label()
        Me._lblNo_12 = New System.Windows.Forms.Label()
        Me._lblParaVal_254 = New System.Windows.Forms.Label()
        Me._lblParaVal_253 = New System.Windows.Forms.Label()
        Me._lblParaVal_252 = New System.Windows.Forms.Label()
        Me._lblParaVal_251 = New System.Windows.Forms.Label()
        Me._lblParaVal_250 = New System.Windows.Forms.Label()
        Me._lblParaName_254 = New System.Windows.Forms.Label()
        Me._lblParaName_253 = New System.Windows.Forms.Label()
        Me._lblParaName_252 = New System.Windows.Forms.Label()
        Me._lblParaName_251 = New System.Windows.Forms.Label()
        Me._lblParaName_250 = New System.Windows.Forms.Label()
        Me._lblParaNo_254 = New System.Windows.Forms.Label()
        Me._lblParaNo_253 = New System.Windows.Forms.Label()
        Me._lblParaNo_252 = New System.Windows.Forms.Label()
        Me._lblParaNo_251 = New System.Windows.Forms.Label()
        Me._lblParaNo_250 = New System.Windows.Forms.Label()
        Me._lblParaNo_249 = New System.Windows.Forms.Label()
        Me._lblParaNo_248 = New System.Windows.Forms.Label()
        Me._lblParaNo_247 = New System.Windows.Forms.Label()
        Me._lblParaNo_246 = New System.Windows.Forms.Label()
        Me._lblParaNo_245 = New System.Windows.Forms.Label()
        Me._lblParaNo_244 = New System.Windows.Forms.Label()
        Me._lblParaNo_243 = New System.Windows.Forms.Label()
        Me._lblParaNo_242 = New System.Windows.Forms.Label()
        Me._lblParaNo_241 = New System.Windows.Forms.Label()
        Me._lblParaNo_240 = New System.Windows.Forms.Label()
        Me._lblParaName_249 = New System.Windows.Forms.Label()
        Me._lblParaName_248 = New System.Windows.Forms.Label()
        Me._lblParaName_247 = New System.Windows.Forms.Label()
        Me._lblParaName_246 = New System.Windows.Forms.Label()
        Me._lblParaName_245 = New System.Windows.Forms.Label()
        Me._lblParaName_244 = New System.Windows.Forms.Label()
        Me._lblParaName_243 = New System.Windows.Forms.Label()
        Me._lblParaName_242 = New System.Windows.Forms.Label()
        Me._lblParaName_241 = New System.Windows.Forms.Label()
        Me._lblParaName_240 = New System.Windows.Forms.Label()
        Me._lblParaVal_249 = New System.Windows.Forms.Label()
        Me._lblParaVal_248 = New System.Windows.Forms.Label()
        Me._lblParaVal_247 = New System.Windows.Forms.Label()
        Me._lblParaVal_246 = New System.Windows.Forms.Label()
        Me._lblParaVal_245 = New System.Windows.Forms.Label()
        Me._lblParaVal_244 = New System.Windows.Forms.Label()
        Me._lblParaVal_243 = New System.Windows.Forms.Label()
        Me._lblParaVal_242 = New System.Windows.Forms.Label()
        Me._lblParaVal_241 = New System.Windows.Forms.Label()
        Me._lblParaVal_240 = New System.Windows.Forms.Label()
        Me._lblNo_13 = New System.Windows.Forms.Label()
        Me._Label1_14 = New System.Windows.Forms.Label()
        Me._Label2_13 = New System.Windows.Forms.Label()
        Me._lblParaNo_255 = New System.Windows.Forms.Label()
        Me._lblParaName_255 = New System.Windows.Forms.Label()
        Me._lblParaVal_255 = New System.Windows.Forms.Label()
        Me._lblParaVal_256 = New System.Windows.Forms.Label()
        Me._lblParaVal_257 = New System.Windows.Forms.Label()
        Me._lblParaVal_258 = New System.Windows.Forms.Label()
        Me._lblParaVal_259 = New System.Windows.Forms.Label()
        Me._lblParaName_256 = New System.Windows.Forms.Label()
        Me._lblParaName_257 = New System.Windows.Forms.Label()
        Me._lblParaName_258 = New System.Windows.Forms.Label()
        Me._lblParaName_259 = New System.Windows.Forms.Label()
        Me._lblParaNo_256 = New System.Windows.Forms.Label()
        Me._lblParaNo_257 = New System.Windows.Forms.Label()
        Me._lblParaNo_258 = New System.Windows.Forms.Label()
        Me._lblParaNo_259 = New System.Windows.Forms.Label()
        Me._lblParaVal_260 = New System.Windows.Forms.Label()
        Me._lblParaVal_261 = New System.Windows.Forms.Label()
        Me._lblParaVal_262 = New System.Windows.Forms.Label()
        Me._lblParaVal_263 = New System.Windows.Forms.Label()
        Me._lblParaVal_264 = New System.Windows.Forms.Label()
        Me._lblParaVal_265 = New System.Windows.Forms.Label()
        Me._lblParaVal_266 = New System.Windows.Forms.Label()
        Me._lblParaVal_267 = New System.Windows.Forms.Label()
        Me._lblParaVal_268 = New System.Windows.Forms.Label()
        Me._lblParaVal_269 = New System.Windows.Forms.Label()
        Me._lblParaName_260 = New System.Windows.Forms.Label()
        Me._lblParaName_261 = New System.Windows.Forms.Label()
        Me._lblParaName_262 = New System.Windows.Forms.Label()
        Me._lblParaName_263 = New System.Windows.Forms.Label()
        Me._lblParaName_264 = New System.Windows.Forms.Label()
        Me._lblParaName_265 = New System.Windows.Forms.Label()
        Me._lblParaName_266 = New System.Windows.Forms.Label()
        Me._lblParaName_267 = New System.Windows.Forms.Label()
        Me._lblParaName_268 = New System.Windows.Forms.Label()
        Me._lblParaName_269 = New System.Windows.Forms.Label()
        Me._lblParaNo_260 = New System.Windows.Forms.Label()
        Me._lblParaNo_261 = New System.Windows.Forms.Label()
        Me._lblParaNo_262 = New System.Windows.Forms.Label()
        Me._lblParaNo_263 = New System.Windows.Forms.Label()
        Me._lblParaNo_264 = New System.Windows.Forms.Label()
        Me._lblParaNo_265 = New System.Windows.Forms.Label()
        Me._lblParaNo_266 = New System.Windows.Forms.Label()
        Me._lblParaNo_267 = New System.Windows.Forms.Label()
        Me._lblParaNo_268 = New System.Windows.Forms.Label()
        Me._lblParaNo_269 = New System.Windows.Forms.Label()
        Me._lblParaNo_270 = New System.Windows.Forms.Label()
        Me._lblParaNo_271 = New System.Windows.Forms.Label()
        Me._lblParaNo_272 = New System.Windows.Forms.Label()
        Me._lblParaNo_273 = New System.Windows.Forms.Label()
        Me._lblParaNo_274 = New System.Windows.Forms.Label()
        Me._lblParaNo_275 = New System.Windows.Forms.Label()
        Me._lblParaNo_276 = New System.Windows.Forms.Label()
        Me._lblParaNo_277 = New System.Windows.Forms.Label()
        Me._lblParaNo_278 = New System.Windows.Forms.Label()
        Me._lblParaNo_279 = New System.Windows.Forms.Label()
        Me._lblParaName_270 = New System.Windows.Forms.Label()
        Me._lblParaName_271 = New System.Windows.Forms.Label()
        Me._lblParaName_272 = New System.Windows.Forms.Label()
        Me._lblParaName_273 = New System.Windows.Forms.Label()
        Me._lblParaName_274 = New System.Windows.Forms.Label()
        Me._lblParaName_275 = New System.Windows.Forms.Label()
        Me._lblParaName_276 = New System.Windows.Forms.Label()
        Me._lblParaName_277 = New System.Windows.Forms.Label()
        Me._lblParaName_278 = New System.Windows.Forms.Label()
        Me._lblParaName_279 = New System.Windows.Forms.Label()
        Me._lblParaVal_270 = New System.Windows.Forms.Label()
        Me._lblParaVal_271 = New System.Windows.Forms.Label()
        Me._lblParaVal_272 = New System.Windows.Forms.Label()
        Me._lblParaVal_273 = New System.Windows.Forms.Label()
        Me._lblParaVal_274 = New System.Windows.Forms.Label()
        Me._lblParaVal_275 = New System.Windows.Forms.Label()
        Me._lblParaVal_276 = New System.Windows.Forms.Label()
        Me._lblParaVal_277 = New System.Windows.Forms.Label()
        Me._lblParaVal_278 = New System.Windows.Forms.Label()
        Me._lblParaVal_279 = New System.Windows.Forms.Label()
        Me._SSTab2_TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblTotalTime = New System.Windows.Forms.Label()
        Me.lblPump = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblAvePress = New System.Windows.Forms.Label()
        Me.lblAvePressData = New System.Windows.Forms.Label()
        Me.lblAveFlow = New System.Windows.Forms.Label()
        Me.lblAveFlowData = New System.Windows.Forms.Label()
        Me.lblAveSpdData = New System.Windows.Forms.Label()
        Me.lblAveSpd = New System.Windows.Forms.Label()
        Me.Frame9 = New System.Windows.Forms.GroupBox()
        Me._Label6_16 = New System.Windows.Forms.Label()
        Me._Label6_15 = New System.Windows.Forms.Label()
        Me._lblDO_6 = New System.Windows.Forms.Label()
        Me._lblDO_5 = New System.Windows.Forms.Label()
        Me._lblDO_4 = New System.Windows.Forms.Label()
        Me._Label6_14 = New System.Windows.Forms.Label()
        Me._Label6_13 = New System.Windows.Forms.Label()
        Me._Label6_7 = New System.Windows.Forms.Label()
        Me._Label6_5 = New System.Windows.Forms.Label()
        Me._lblDO_3 = New System.Windows.Forms.Label()
        Me._lblDO_2 = New System.Windows.Forms.Label()
        Me._lblDO_1 = New System.Windows.Forms.Label()
        Me._Label6_12 = New System.Windows.Forms.Label()
        Me._Label6_9 = New System.Windows.Forms.Label()
        Me._Label6_8 = New System.Windows.Forms.Label()
        Me._Label6_11 = New System.Windows.Forms.Label()
        Me._Label6_10 = New System.Windows.Forms.Label()
        Me._lblDO_0 = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineB = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineA = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Shape2 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.shpB = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.shpA = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.LineC = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._Line3_5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Line12 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Line18 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Line19 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Line20 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Frame8 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me._Label6_4 = New System.Windows.Forms.Label()
        Me._Label6_3 = New System.Windows.Forms.Label()
        Me._lblDI_7 = New System.Windows.Forms.Label()
        Me._lblDI_6 = New System.Windows.Forms.Label()
        Me._lblDI_5 = New System.Windows.Forms.Label()
        Me._lblDI_4 = New System.Windows.Forms.Label()
        Me._lblDI_3 = New System.Windows.Forms.Label()
        Me._Label6_2 = New System.Windows.Forms.Label()
        Me._Label6_1 = New System.Windows.Forms.Label()
        Me._Label6_6 = New System.Windows.Forms.Label()
        Me._lblDI_2 = New System.Windows.Forms.Label()
        Me._lblDI_1 = New System.Windows.Forms.Label()
        Me._lblDI_0 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.udcStatus = New System.Windows.Forms.NumericUpDown()
        Me.txtAlarm = New System.Windows.Forms.TextBox()
        Me._SSTab2_TabPage2 = New System.Windows.Forms.TabPage()
        Me.chkTrig2 = New System.Windows.Forms.CheckBox()
        Me.chkTrig1 = New System.Windows.Forms.CheckBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblMaxTime = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me._optTrigType_1 = New System.Windows.Forms.RadioButton()
        Me._optTrigType_0 = New System.Windows.Forms.RadioButton()
        Me._udcTG_1 = New System.Windows.Forms.NumericUpDown()
        Me._udcTG_0 = New System.Windows.Forms.NumericUpDown()
        Me._cmbTDir_0 = New System.Windows.Forms.ComboBox()
        Me._cmbTDir_1 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdMeasure = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.SSTab5 = New System.Windows.Forms.TabControl()
        Me._SSTab5_TabPage0 = New System.Windows.Forms.TabPage()
        Me.Label39 = New System.Windows.Forms.Label()
        Me._lblMName_0 = New System.Windows.Forms.Label()
        Me._lblDVal1_0 = New System.Windows.Forms.Label()
        Me._lblDVal1_1 = New System.Windows.Forms.Label()
        Me._lblDVal1_3 = New System.Windows.Forms.Label()
        Me._lblDVal1_2 = New System.Windows.Forms.Label()
        Me._lblMName_1 = New System.Windows.Forms.Label()
        Me._lblMName_2 = New System.Windows.Forms.Label()
        Me._lblMName_3 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me._cmbselect_0 = New System.Windows.Forms.ComboBox()
        Me.cmdPQchng = New System.Windows.Forms.Button()
        Me.cmdPQclr = New System.Windows.Forms.Button()
        Me.cmdPQms = New System.Windows.Forms.Button()
        Me.txtAutoSave = New System.Windows.Forms.TextBox()
        Me._cmbselect_1 = New System.Windows.Forms.ComboBox()
        Me._cmbselect_2 = New System.Windows.Forms.ComboBox()
        Me._cmbselect_3 = New System.Windows.Forms.ComboBox()
        Me._cmbScale_0 = New System.Windows.Forms.ComboBox()
        Me._cmbScale_1 = New System.Windows.Forms.ComboBox()
        Me._cmbScale_2 = New System.Windows.Forms.ComboBox()
        Me._cmbScale_3 = New System.Windows.Forms.ComboBox()
        Me.txtTempMonTime = New System.Windows.Forms.TextBox()
        Me._SSTab5_TabPage1 = New System.Windows.Forms.TabPage()
        Me._pgbCycleT_0 = New System.Windows.Forms.ProgressBar()
        Me._pgbCycleT_1 = New System.Windows.Forms.ProgressBar()
        Me._pgbCycleT_2 = New System.Windows.Forms.ProgressBar()
        Me._pgbCycleT_3 = New System.Windows.Forms.ProgressBar()
        Me._pgbCycleT_4 = New System.Windows.Forms.ProgressBar()
        Me._Label45_1 = New System.Windows.Forms.Label()
        Me._lblTCycleName_0 = New System.Windows.Forms.Label()
        Me._Label11_5 = New System.Windows.Forms.Label()
        Me._Label11_4 = New System.Windows.Forms.Label()
        Me._Label11_3 = New System.Windows.Forms.Label()
        Me._Label11_2 = New System.Windows.Forms.Label()
        Me._Label11_1 = New System.Windows.Forms.Label()
        Me._Label11_0 = New System.Windows.Forms.Label()
        Me._lblTCycleName_1 = New System.Windows.Forms.Label()
        Me._lblCycleTime_9 = New System.Windows.Forms.Label()
        Me._lblCycleTime_8 = New System.Windows.Forms.Label()
        Me._lblCycleTime_7 = New System.Windows.Forms.Label()
        Me._lblCycleTime_6 = New System.Windows.Forms.Label()
        Me._lblCycleTime_5 = New System.Windows.Forms.Label()
        Me._lblCycleTime_4 = New System.Windows.Forms.Label()
        Me._lblCycleTime_3 = New System.Windows.Forms.Label()
        Me._lblCycleTime_2 = New System.Windows.Forms.Label()
        Me._lblCycleTime_1 = New System.Windows.Forms.Label()
        Me._Label45_0 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.lblTCount = New System.Windows.Forms.Label()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.lblREV = New System.Windows.Forms.Label()
        Me._lblCycleTime_0 = New System.Windows.Forms.Label()
        Me.lblMTH = New System.Windows.Forms.Label()
        Me.lblTemp = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me._Line3_4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._Line3_3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._Line3_2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._Line3_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._Line3_0 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._SSTab5_TabPage2 = New System.Windows.Forms.TabPage()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me._txtAutoVal_2 = New System.Windows.Forms.NumericUpDown()
        Me._txtAutoVal_1 = New System.Windows.Forms.NumericUpDown()
        Me._txtAutoVal_0 = New System.Windows.Forms.NumericUpDown()
        Me.UpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me._lblDName_0 = New System.Windows.Forms.Label()
        Me._lblDName_1 = New System.Windows.Forms.Label()
        Me._lblDName_2 = New System.Windows.Forms.Label()
        Me._lblDName_3 = New System.Windows.Forms.Label()
        Me._lblDVal2_1 = New System.Windows.Forms.Label()
        Me._lblDVal2_2 = New System.Windows.Forms.Label()
        Me._lblDVal2_3 = New System.Windows.Forms.Label()
        Me._lblDVal2_0 = New System.Windows.Forms.Label()
        Me.lblCtrlMode = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me._lblHome_26 = New System.Windows.Forms.Label()
        Me._optY_0 = New System.Windows.Forms.RadioButton()
        Me._lblHome_150 = New System.Windows.Forms.Label()
        Me.lblPswl = New System.Windows.Forms.Label()
        Me.cmbRevScale = New System.Windows.Forms.ComboBox()
        Me._optY_1 = New System.Windows.Forms.RadioButton()
        Me.lblPQSelNo = New System.Windows.Forms.Label()
        Me.lblPQSel = New System.Windows.Forms.Label()
        Me.lblPsw = New System.Windows.Forms.Label()
        Me._lblHome_7 = New System.Windows.Forms.Label()
        Me._Label6_0 = New System.Windows.Forms.Label()
        Me.cmbPreScale = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me._lblHome_5 = New System.Windows.Forms.Label()
        Me.lblARev = New System.Windows.Forms.Label()
        Me.lblBcount = New System.Windows.Forms.Label()
        Me._lblHome_3 = New System.Windows.Forms.Label()
        Me._lblHome_1 = New System.Windows.Forms.Label()
        Me.udcPreTrig = New System.Windows.Forms.NumericUpDown()
        Me._lblHome_9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblATime = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me._lblHome_15 = New System.Windows.Forms.Label()
        Me._lblTrig_0 = New System.Windows.Forms.Label()
        Me._lblHome_13 = New System.Windows.Forms.Label()
        Me._cmbTDir_2 = New System.Windows.Forms.ComboBox()
        Me._lblHome_11 = New System.Windows.Forms.Label()
        Me._lblTrig_1 = New System.Windows.Forms.Label()
        Me._lblHome_17 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me._lblHome_19 = New System.Windows.Forms.Label()
        Me._lblTrig_2 = New System.Windows.Forms.Label()
        Me._txtTrigF_0 = New System.Windows.Forms.NumericUpDown()
        Me._lblTrig_3 = New System.Windows.Forms.Label()
        Me._txtTrigF_1 = New System.Windows.Forms.NumericUpDown()
        Me._udcTG_3 = New System.Windows.Forms.NumericUpDown()
        Me._txtTrigF_2 = New System.Windows.Forms.NumericUpDown()
        Me._udcTG_2 = New System.Windows.Forms.NumericUpDown()
        Me._txtTrigF_3 = New System.Windows.Forms.NumericUpDown()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me._optTrigMode_1 = New System.Windows.Forms.RadioButton()
        Me._optTrigMode_0 = New System.Windows.Forms.RadioButton()
        Me.Label42 = New System.Windows.Forms.Label()
        Me._cmbTDir_3 = New System.Windows.Forms.ComboBox()
        Me._chkData_3 = New System.Windows.Forms.CheckBox()
        Me._chkData_2 = New System.Windows.Forms.CheckBox()
        Me._chkData_1 = New System.Windows.Forms.CheckBox()
        Me._chkData_0 = New System.Windows.Forms.CheckBox()
        Me._cmbScale_4 = New System.Windows.Forms.ComboBox()
        Me._cmbScale_5 = New System.Windows.Forms.ComboBox()
        Me._cmbScale_6 = New System.Windows.Forms.ComboBox()
        Me._cmbScale_7 = New System.Windows.Forms.ComboBox()
        Me.lblPower = New System.Windows.Forms.Label()
        Me.cmdSetFolder = New System.Windows.Forms.Button()
        Me.lblFile = New System.Windows.Forms.Label()
        Me.lblFolder = New System.Windows.Forms.Label()
        Me.txtAutoName = New System.Windows.Forms.TextBox()
        Me.cmdDataSave = New System.Windows.Forms.Button()
        Me.txtSaveFolder = New System.Windows.Forms.TextBox()
        Me.udcVal = New System.Windows.Forms.NumericUpDown()
        Me.SSTab3 = New System.Windows.Forms.TabControl()
        Me._SSTab3_TabPage0 = New System.Windows.Forms.TabPage()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rBtnScale2 = New System.Windows.Forms.RadioButton()
        Me.rBtnScale1 = New System.Windows.Forms.RadioButton()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblQOVol = New System.Windows.Forms.Label()
        Me.lblQIVol = New System.Windows.Forms.Label()
        Me._Label20_3 = New System.Windows.Forms.Label()
        Me._Label20_1 = New System.Windows.Forms.Label()
        Me.lblPOVol = New System.Windows.Forms.Label()
        Me.lblPIVol = New System.Windows.Forms.Label()
        Me._Label20_2 = New System.Windows.Forms.Label()
        Me._Label20_0 = New System.Windows.Forms.Label()
        Me._lblHome_10 = New System.Windows.Forms.Label()
        Me._lblHome_16 = New System.Windows.Forms.Label()
        Me._lblHome_14 = New System.Windows.Forms.Label()
        Me._lblHome_12 = New System.Windows.Forms.Label()
        Me._lblHome_8 = New System.Windows.Forms.Label()
        Me._lblHome_6 = New System.Windows.Forms.Label()
        Me._lblHome_4 = New System.Windows.Forms.Label()
        Me._lblHome_2 = New System.Windows.Forms.Label()
        Me._lblHome_0 = New System.Windows.Forms.Label()
        Me._lblHome_18 = New System.Windows.Forms.Label()
        Me.lblMdFlow = New System.Windows.Forms.Label()
        Me.picG1_ctrl = New System.Windows.Forms.PictureBox()
        Me._SSTab3_TabPage2 = New System.Windows.Forms.TabPage()
        Me._hsbTimeData_1 = New System.Windows.Forms.HScrollBar()
        Me._hsbTimeData_0 = New System.Windows.Forms.HScrollBar()
        Me._vsbDataFS_1 = New System.Windows.Forms.VScrollBar()
        Me.cmdReDisp = New System.Windows.Forms.Button()
        Me._vsbDataFS_0 = New System.Windows.Forms.VScrollBar()
        Me.hsbTime = New System.Windows.Forms.HScrollBar()
        Me.picData_ctrl = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblAxisSep = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me._lblTimeData_1 = New System.Windows.Forms.Label()
        Me._lblVal_1 = New System.Windows.Forms.Label()
        Me._lblTimeData_0 = New System.Windows.Forms.Label()
        Me.lblTimeTop = New System.Windows.Forms.Label()
        Me._lblVal_0 = New System.Windows.Forms.Label()
        Me.lblDataCenter = New System.Windows.Forms.Label()
        Me._Label1_4 = New System.Windows.Forms.Label()
        Me.tmrCom = New System.Windows.Forms.Timer(Me.components)
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me._udcSel_1 = New System.Windows.Forms.NumericUpDown()
        Me._udcSel_0 = New System.Windows.Forms.NumericUpDown()
        Me.txtSelVal = New System.Windows.Forms.TextBox()
        Me.lblSelParaMean = New System.Windows.Forms.Label()
        Me.lblSelNo = New System.Windows.Forms.Label()
        Me.lblSelName = New System.Windows.Forms.Label()
        Me.lblSelection = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.tmrChartCDisp = New System.Windows.Forms.Timer(Me.components)
        Me.grpBoxZoom = New System.Windows.Forms.GroupBox()
        Me.chkZoomRangeSel = New System.Windows.Forms.CheckBox()
        Me.grpZoomV2 = New System.Windows.Forms.GroupBox()
        Me.btnZoomOutV2 = New System.Windows.Forms.Button()
        Me.btnZoomInV2 = New System.Windows.Forms.Button()
        Me.grpZoomV = New System.Windows.Forms.GroupBox()
        Me.btnZoomOutV = New System.Windows.Forms.Button()
        Me.btnZoomInV = New System.Windows.Forms.Button()
        Me.grpZoomH = New System.Windows.Forms.GroupBox()
        Me.btnZoomOutH = New System.Windows.Forms.Button()
        Me.btnZoomInH = New System.Windows.Forms.Button()
        Me.grpBoxMeasure = New System.Windows.Forms.GroupBox()
        Me.lblSampling = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.grpBoxSave = New System.Windows.Forms.GroupBox()
        Me._optSaveFileType_0 = New System.Windows.Forms.RadioButton()
        Me._optSaveFileType_1 = New System.Windows.Forms.RadioButton()
        Me.grpBoxData = New System.Windows.Forms.GroupBox()
        Me._chk2Axis_3 = New System.Windows.Forms.CheckBox()
        Me._chk2Axis_2 = New System.Windows.Forms.CheckBox()
        Me._chk2Axis_1 = New System.Windows.Forms.CheckBox()
        Me._chk2Axis_0 = New System.Windows.Forms.CheckBox()
        Me.lbl2Axis = New System.Windows.Forms.Label()
        Me._btnColor_3 = New System.Windows.Forms.Button()
        Me._btnColor_2 = New System.Windows.Forms.Button()
        Me._btnColor_1 = New System.Windows.Forms.Button()
        Me._btnColor_0 = New System.Windows.Forms.Button()
        Me._lblValue_7 = New System.Windows.Forms.Label()
        Me._lblValue_6 = New System.Windows.Forms.Label()
        Me._lblValue_5 = New System.Windows.Forms.Label()
        Me._lblValue_4 = New System.Windows.Forms.Label()
        Me.lblValue2 = New System.Windows.Forms.Label()
        Me.lblUnit = New System.Windows.Forms.Label()
        Me._lblDataUnit_7 = New System.Windows.Forms.Label()
        Me._lblDataUnit_6 = New System.Windows.Forms.Label()
        Me._lblDataUnit_5 = New System.Windows.Forms.Label()
        Me._lblDataUnit_4 = New System.Windows.Forms.Label()
        Me._cmbselect_4 = New System.Windows.Forms.ComboBox()
        Me._cmbselect_5 = New System.Windows.Forms.ComboBox()
        Me._cmbselect_6 = New System.Windows.Forms.ComboBox()
        Me._cmbselect_7 = New System.Windows.Forms.ComboBox()
        Me.lblData = New System.Windows.Forms.Label()
        Me.lblColor = New System.Windows.Forms.Label()
        Me.mnuSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblTimeUnit = New System.Windows.Forms.Label()
        Me.cmdMeasureContinue = New System.Windows.Forms.Button()
        Me.ChartC = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.stbMain = New System.Windows.Forms.StatusStrip()
        Me._stbMain_1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._stbMain_2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._stbMain_3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._stbMain_4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmbContType = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnScreenCopy = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.grpCopy = New System.Windows.Forms.GroupBox()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.grpErrDisp = New System.Windows.Forms.GroupBox()
        Me._optErrDisp_Num = New System.Windows.Forms.RadioButton()
        Me._optErrDisp_Cont = New System.Windows.Forms.RadioButton()
        Me.SSTab2.SuspendLayout()
        Me._SSTab2_TabPage0.SuspendLayout()
        Me.SSTab4.SuspendLayout()
        Me._SSTab4_TabPage5.SuspendLayout()
        Me._picPara_5.SuspendLayout()
        Me._SSTab4_TabPage4.SuspendLayout()
        Me._picPara_4.SuspendLayout()
        Me._SSTab4_TabPage3.SuspendLayout()
        Me._picPara_3.SuspendLayout()
        Me._SSTab4_TabPage2.SuspendLayout()
        Me._picPara_2.SuspendLayout()
        Me._SSTab4_TabPage1.SuspendLayout()
        Me._picPara_1.SuspendLayout()
        Me._SSTab4_TabPage0.SuspendLayout()
        Me._picPara_0.SuspendLayout()
        Me._SSTab4_TabPage7.SuspendLayout()
        Me._SSTab4_TabPage6.SuspendLayout()
        Me._SSTab2_TabPage1.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.udcStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab2_TabPage2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me._udcTG_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._udcTG_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SSTab5.SuspendLayout()
        Me._SSTab5_TabPage0.SuspendLayout()
        Me._SSTab5_TabPage1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me._txtAutoVal_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._txtAutoVal_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._txtAutoVal_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.udcPreTrig, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me._txtTrigF_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._txtTrigF_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._udcTG_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._txtTrigF_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._udcTG_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._txtTrigF_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        CType(Me.udcVal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab3.SuspendLayout()
        Me._SSTab3_TabPage0.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picG1_ctrl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab3_TabPage2.SuspendLayout()
        CType(Me.picData_ctrl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame6.SuspendLayout()
        CType(Me._udcSel_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._udcSel_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBoxZoom.SuspendLayout()
        Me.grpZoomV2.SuspendLayout()
        Me.grpZoomV.SuspendLayout()
        Me.grpZoomH.SuspendLayout()
        Me.grpBoxMeasure.SuspendLayout()
        Me.grpBoxSave.SuspendLayout()
        Me.grpBoxData.SuspendLayout()
        CType(Me.ChartC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stbMain.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCopy.SuspendLayout()
        Me.grpErrDisp.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdDrive
        '
        Me.cmdDrive.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDrive.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDrive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDrive.Location = New System.Drawing.Point(-4, 330)
        Me.cmdDrive.Name = "cmdDrive"
        Me.cmdDrive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDrive.Size = New System.Drawing.Size(81, 39)
        Me.cmdDrive.TabIndex = 27
        Me.cmdDrive.Text = "Motor Stop"
        Me.ToolTip1.SetToolTip(Me.cmdDrive, "The operational status of the unit is switched. ")
        Me.cmdDrive.UseVisualStyleBackColor = False
        '
        'cmdRcvPara
        '
        Me.cmdRcvPara.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRcvPara.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRcvPara.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRcvPara.Location = New System.Drawing.Point(928, 551)
        Me.cmdRcvPara.Name = "cmdRcvPara"
        Me.cmdRcvPara.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRcvPara.Size = New System.Drawing.Size(95, 36)
        Me.cmdRcvPara.TabIndex = 0
        Me.cmdRcvPara.Text = "Communication start"
        Me.ToolTip1.SetToolTip(Me.cmdRcvPara, "All the parameters are received (starting state). ")
        Me.cmdRcvPara.UseVisualStyleBackColor = False
        '
        'cmdBFPara
        '
        Me.cmdBFPara.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBFPara.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBFPara.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBFPara.Location = New System.Drawing.Point(-4, 240)
        Me.cmdBFPara.Name = "cmdBFPara"
        Me.cmdBFPara.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBFPara.Size = New System.Drawing.Size(79, 39)
        Me.cmdBFPara.TabIndex = 26
        Me.cmdBFPara.Text = "Standby"
        Me.ToolTip1.SetToolTip(Me.cmdBFPara, "A parameter is received, without starting a pump. ")
        Me.cmdBFPara.UseVisualStyleBackColor = False
        '
        'cmdAutoMs
        '
        Me.cmdAutoMs.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAutoMs.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAutoMs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAutoMs.Location = New System.Drawing.Point(184, 16)
        Me.cmdAutoMs.Name = "cmdAutoMs"
        Me.cmdAutoMs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAutoMs.Size = New System.Drawing.Size(65, 33)
        Me.cmdAutoMs.TabIndex = 140
        Me.cmdAutoMs.Text = "自動計測"
        Me.ToolTip1.SetToolTip(Me.cmdAutoMs, "通信対象パラメータ値を上下させ、計測を開始します")
        Me.cmdAutoMs.UseVisualStyleBackColor = False
        '
        'cmdAutoCancel
        '
        Me.cmdAutoCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAutoCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAutoCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAutoCancel.Location = New System.Drawing.Point(192, 56)
        Me.cmdAutoCancel.Name = "cmdAutoCancel"
        Me.cmdAutoCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAutoCancel.Size = New System.Drawing.Size(57, 25)
        Me.cmdAutoCancel.TabIndex = 135
        Me.cmdAutoCancel.Text = "中止"
        Me.ToolTip1.SetToolTip(Me.cmdAutoCancel, "自動計測を中止し、現状のデータを破棄します")
        Me.cmdAutoCancel.UseVisualStyleBackColor = False
        '
        'cmdAutoEnd
        '
        Me.cmdAutoEnd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAutoEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAutoEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAutoEnd.Location = New System.Drawing.Point(128, 56)
        Me.cmdAutoEnd.Name = "cmdAutoEnd"
        Me.cmdAutoEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAutoEnd.Size = New System.Drawing.Size(57, 25)
        Me.cmdAutoEnd.TabIndex = 134
        Me.cmdAutoEnd.Text = "中断"
        Me.ToolTip1.SetToolTip(Me.cmdAutoEnd, "自動計測を中断し、現状のデータを保存します")
        Me.cmdAutoEnd.UseVisualStyleBackColor = False
        '
        'cmdDispMax
        '
        Me.cmdDispMax.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDispMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDispMax.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdDispMax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDispMax.Location = New System.Drawing.Point(112, 129)
        Me.cmdDispMax.Name = "cmdDispMax"
        Me.cmdDispMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDispMax.Size = New System.Drawing.Size(49, 17)
        Me.cmdDispMax.TabIndex = 229
        Me.cmdDispMax.Text = "現在値"
        Me.ToolTip1.SetToolTip(Me.cmdDispMax, "表示切換えを行う")
        Me.cmdDispMax.UseVisualStyleBackColor = False
        '
        'cmdReMax
        '
        Me.cmdReMax.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReMax.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdReMax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReMax.Location = New System.Drawing.Point(24, 129)
        Me.cmdReMax.Name = "cmdReMax"
        Me.cmdReMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReMax.Size = New System.Drawing.Size(73, 17)
        Me.cmdReMax.TabIndex = 102
        Me.cmdReMax.Text = "最大値ﾘｾｯﾄ"
        Me.ToolTip1.SetToolTip(Me.cmdReMax, "割込み時間の最大値をリセットします")
        Me.cmdReMax.UseVisualStyleBackColor = False
        '
        'cmdCommu
        '
        Me.cmdCommu.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCommu.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCommu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCommu.Location = New System.Drawing.Point(161, 23)
        Me.cmdCommu.Name = "cmdCommu"
        Me.cmdCommu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCommu.Size = New System.Drawing.Size(69, 33)
        Me.cmdCommu.TabIndex = 1326
        Me.cmdCommu.Text = "通信停止"
        Me.ToolTip1.SetToolTip(Me.cmdCommu, "通信状態を切り換えます")
        Me.cmdCommu.UseVisualStyleBackColor = False
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._Line2_0, Me._Line1_0, Me._Line17_0, Me._Line16_0, Me._Line15_0, Me._Line14_0, Me._Line13_0, Me._Line11_0, Me._Line10_0, Me._Line9_0, Me._Line8_0, Me._Line7_0, Me._Line6_0, Me._Line5_0, Me._Line4_0, Me._Line29_0, Me._Line30_0, Me._Line31_0, Me._Line17_1, Me._Line17_2, Me._Line17_3, Me._Line17_4})
        Me.ShapeContainer4.Size = New System.Drawing.Size(491, 524)
        Me.ShapeContainer4.TabIndex = 1014
        Me.ShapeContainer4.TabStop = False
        '
        '_Line2_0
        '
        Me._Line2_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line2_0.Name = "_Line2_0"
        Me._Line2_0.X1 = 56
        Me._Line2_0.X2 = 64
        Me._Line2_0.Y1 = 456
        Me._Line2_0.Y2 = 456
        '
        '_Line1_0
        '
        Me._Line1_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line1_0.Name = "_Line1_0"
        Me._Line1_0.X1 = 64
        Me._Line1_0.X2 = 64
        Me._Line1_0.Y1 = 464
        Me._Line1_0.Y2 = 456
        '
        '_Line17_0
        '
        Me._Line17_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line17_0.Name = "_Line17_0"
        Me._Line17_0.X1 = 56
        Me._Line17_0.X2 = 64
        Me._Line17_0.Y1 = 111
        Me._Line17_0.Y2 = 111
        '
        '_Line16_0
        '
        Me._Line16_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line16_0.Name = "_Line16_0"
        Me._Line16_0.X1 = 56
        Me._Line16_0.X2 = 64
        Me._Line16_0.Y1 = 226
        Me._Line16_0.Y2 = 226
        '
        '_Line15_0
        '
        Me._Line15_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line15_0.Name = "_Line15_0"
        Me._Line15_0.X1 = 56
        Me._Line15_0.X2 = 64
        Me._Line15_0.Y1 = 264
        Me._Line15_0.Y2 = 264
        '
        '_Line14_0
        '
        Me._Line14_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line14_0.Name = "_Line14_0"
        Me._Line14_0.X1 = 56
        Me._Line14_0.X2 = 64
        Me._Line14_0.Y1 = 341
        Me._Line14_0.Y2 = 341
        '
        '_Line13_0
        '
        Me._Line13_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line13_0.Name = "_Line13_0"
        Me._Line13_0.X1 = 56
        Me._Line13_0.X2 = 64
        Me._Line13_0.Y1 = 380
        Me._Line13_0.Y2 = 380
        '
        '_Line11_0
        '
        Me._Line11_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line11_0.Name = "_Line11_0"
        Me._Line11_0.X1 = 384
        Me._Line11_0.X2 = 384
        Me._Line11_0.Y1 = 464
        Me._Line11_0.Y2 = 456
        '
        '_Line10_0
        '
        Me._Line10_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line10_0.Name = "_Line10_0"
        Me._Line10_0.X1 = 344
        Me._Line10_0.X2 = 344
        Me._Line10_0.Y1 = 464
        Me._Line10_0.Y2 = 456
        '
        '_Line9_0
        '
        Me._Line9_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line9_0.Name = "_Line9_0"
        Me._Line9_0.X1 = 304
        Me._Line9_0.X2 = 304
        Me._Line9_0.Y1 = 464
        Me._Line9_0.Y2 = 456
        '
        '_Line8_0
        '
        Me._Line8_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line8_0.Name = "_Line8_0"
        Me._Line8_0.X1 = 264
        Me._Line8_0.X2 = 264
        Me._Line8_0.Y1 = 464
        Me._Line8_0.Y2 = 456
        '
        '_Line7_0
        '
        Me._Line7_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line7_0.Name = "_Line7_0"
        Me._Line7_0.X1 = 224
        Me._Line7_0.X2 = 224
        Me._Line7_0.Y1 = 464
        Me._Line7_0.Y2 = 456
        '
        '_Line6_0
        '
        Me._Line6_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line6_0.Name = "_Line6_0"
        Me._Line6_0.X1 = 184
        Me._Line6_0.X2 = 184
        Me._Line6_0.Y1 = 464
        Me._Line6_0.Y2 = 456
        '
        '_Line5_0
        '
        Me._Line5_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line5_0.Name = "_Line5_0"
        Me._Line5_0.X1 = 144
        Me._Line5_0.X2 = 144
        Me._Line5_0.Y1 = 464
        Me._Line5_0.Y2 = 456
        '
        '_Line4_0
        '
        Me._Line4_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line4_0.Name = "_Line4_0"
        Me._Line4_0.X1 = 104
        Me._Line4_0.X2 = 104
        Me._Line4_0.Y1 = 464
        Me._Line4_0.Y2 = 456
        '
        '_Line29_0
        '
        Me._Line29_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line29_0.Name = "_Line29_0"
        Me._Line29_0.X1 = 424
        Me._Line29_0.X2 = 424
        Me._Line29_0.Y1 = 464
        Me._Line29_0.Y2 = 456
        '
        '_Line30_0
        '
        Me._Line30_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line30_0.Name = "_Line30_0"
        Me._Line30_0.X1 = 464
        Me._Line30_0.X2 = 464
        Me._Line30_0.Y1 = 464
        Me._Line30_0.Y2 = 456
        '
        '_Line31_0
        '
        Me._Line31_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line31_0.Name = "_Line31_0"
        Me._Line31_0.X1 = 56
        Me._Line31_0.X2 = 64
        Me._Line31_0.Y1 = 149
        Me._Line31_0.Y2 = 149
        '
        '_Line17_1
        '
        Me._Line17_1.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line17_1.Name = "_Line17_1"
        Me._Line17_1.X1 = 56
        Me._Line17_1.X2 = 64
        Me._Line17_1.Y1 = 72
        Me._Line17_1.Y2 = 72
        '
        '_Line17_2
        '
        Me._Line17_2.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line17_2.Name = "_Line17_2"
        Me._Line17_2.X1 = 56
        Me._Line17_2.X2 = 64
        Me._Line17_2.Y1 = 188
        Me._Line17_2.Y2 = 188
        '
        '_Line17_3
        '
        Me._Line17_3.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line17_3.Name = "_Line17_3"
        Me._Line17_3.X1 = 56
        Me._Line17_3.X2 = 64
        Me._Line17_3.Y1 = 303
        Me._Line17_3.Y2 = 303
        '
        '_Line17_4
        '
        Me._Line17_4.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line17_4.Name = "_Line17_4"
        Me._Line17_4.X1 = 56
        Me._Line17_4.X2 = 64
        Me._Line17_4.Y1 = 418
        Me._Line17_4.Y2 = 418
        '
        'cmdRCV
        '
        Me.cmdRCV.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRCV.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRCV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRCV.Location = New System.Drawing.Point(289, 24)
        Me.cmdRCV.Name = "cmdRCV"
        Me.cmdRCV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRCV.Size = New System.Drawing.Size(65, 33)
        Me.cmdRCV.TabIndex = 1302
        Me.cmdRCV.Text = "ﾃﾞｰﾀ取得"
        Me.cmdRCV.UseVisualStyleBackColor = False
        '
        'SSTab2
        '
        Me.SSTab2.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.SSTab2.Controls.Add(Me._SSTab2_TabPage0)
        Me.SSTab2.Controls.Add(Me._SSTab2_TabPage1)
        Me.SSTab2.Controls.Add(Me._SSTab2_TabPage2)
        Me.SSTab2.Controls.Add(Me.TabPage2)
        Me.SSTab2.Controls.Add(Me.TabPage3)
        Me.SSTab2.Controls.Add(Me.TabPage4)
        Me.SSTab2.Controls.Add(Me.TabPage5)
        Me.SSTab2.Enabled = False
        Me.SSTab2.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab2.Location = New System.Drawing.Point(1375, 59)
        Me.SSTab2.Multiline = True
        Me.SSTab2.Name = "SSTab2"
        Me.SSTab2.SelectedIndex = 1
        Me.SSTab2.Size = New System.Drawing.Size(381, 401)
        Me.SSTab2.TabIndex = 30
        '
        '_SSTab2_TabPage0
        '
        Me._SSTab2_TabPage0.Controls.Add(Me.SSTab4)
        Me._SSTab2_TabPage0.Location = New System.Drawing.Point(4, 43)
        Me._SSTab2_TabPage0.Name = "_SSTab2_TabPage0"
        Me._SSTab2_TabPage0.Size = New System.Drawing.Size(373, 354)
        Me._SSTab2_TabPage0.TabIndex = 0
        Me._SSTab2_TabPage0.Text = "Parameter"
        '
        'SSTab4
        '
        Me.SSTab4.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.SSTab4.Controls.Add(Me._SSTab4_TabPage5)
        Me.SSTab4.Controls.Add(Me._SSTab4_TabPage4)
        Me.SSTab4.Controls.Add(Me._SSTab4_TabPage3)
        Me.SSTab4.Controls.Add(Me._SSTab4_TabPage2)
        Me.SSTab4.Controls.Add(Me._SSTab4_TabPage1)
        Me.SSTab4.Controls.Add(Me._SSTab4_TabPage0)
        Me.SSTab4.Controls.Add(Me._SSTab4_TabPage7)
        Me.SSTab4.Controls.Add(Me._SSTab4_TabPage6)
        Me.SSTab4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.0!)
        Me.SSTab4.ItemSize = New System.Drawing.Size(42, 16)
        Me.SSTab4.Location = New System.Drawing.Point(0, 0)
        Me.SSTab4.Multiline = True
        Me.SSTab4.Name = "SSTab4"
        Me.SSTab4.SelectedIndex = 7
        Me.SSTab4.Size = New System.Drawing.Size(273, 374)
        Me.SSTab4.TabIndex = 241
        '
        '_SSTab4_TabPage5
        '
        Me._SSTab4_TabPage5.Controls.Add(Me._picPara_5)
        Me._SSTab4_TabPage5.Location = New System.Drawing.Point(34, 4)
        Me._SSTab4_TabPage5.Name = "_SSTab4_TabPage5"
        Me._SSTab4_TabPage5.Size = New System.Drawing.Size(235, 366)
        Me._SSTab4_TabPage5.TabIndex = 5
        Me._SSTab4_TabPage5.Text = "201～240"
        Me._SSTab4_TabPage5.UseVisualStyleBackColor = True
        '
        '_picPara_5
        '
        Me._picPara_5.BackColor = System.Drawing.SystemColors.Control
        Me._picPara_5.Controls.Add(Me._lblParaVal_239)
        Me._picPara_5.Controls.Add(Me._lblParaVal_238)
        Me._picPara_5.Controls.Add(Me._lblParaVal_237)
        Me._picPara_5.Controls.Add(Me._lblParaVal_236)
        Me._picPara_5.Controls.Add(Me._lblParaVal_235)
        Me._picPara_5.Controls.Add(Me._lblParaVal_234)
        Me._picPara_5.Controls.Add(Me._lblParaVal_233)
        Me._picPara_5.Controls.Add(Me._lblParaVal_232)
        Me._picPara_5.Controls.Add(Me._lblParaVal_231)
        Me._picPara_5.Controls.Add(Me._lblParaVal_230)
        Me._picPara_5.Controls.Add(Me._lblParaName_239)
        Me._picPara_5.Controls.Add(Me._lblParaName_238)
        Me._picPara_5.Controls.Add(Me._lblParaName_237)
        Me._picPara_5.Controls.Add(Me._lblParaName_236)
        Me._picPara_5.Controls.Add(Me._lblParaName_235)
        Me._picPara_5.Controls.Add(Me._lblParaName_234)
        Me._picPara_5.Controls.Add(Me._lblParaName_233)
        Me._picPara_5.Controls.Add(Me._lblParaName_232)
        Me._picPara_5.Controls.Add(Me._lblParaName_231)
        Me._picPara_5.Controls.Add(Me._lblParaName_230)
        Me._picPara_5.Controls.Add(Me._lblParaNo_239)
        Me._picPara_5.Controls.Add(Me._lblParaNo_238)
        Me._picPara_5.Controls.Add(Me._lblParaNo_237)
        Me._picPara_5.Controls.Add(Me._lblParaNo_236)
        Me._picPara_5.Controls.Add(Me._lblParaNo_235)
        Me._picPara_5.Controls.Add(Me._lblParaNo_234)
        Me._picPara_5.Controls.Add(Me._lblParaNo_233)
        Me._picPara_5.Controls.Add(Me._lblParaNo_232)
        Me._picPara_5.Controls.Add(Me._lblParaNo_231)
        Me._picPara_5.Controls.Add(Me._lblParaNo_230)
        Me._picPara_5.Controls.Add(Me._lblParaVal_229)
        Me._picPara_5.Controls.Add(Me._lblParaVal_228)
        Me._picPara_5.Controls.Add(Me._lblParaVal_227)
        Me._picPara_5.Controls.Add(Me._lblParaVal_226)
        Me._picPara_5.Controls.Add(Me._lblParaVal_225)
        Me._picPara_5.Controls.Add(Me._lblParaVal_224)
        Me._picPara_5.Controls.Add(Me._lblParaVal_223)
        Me._picPara_5.Controls.Add(Me._lblParaVal_222)
        Me._picPara_5.Controls.Add(Me._lblParaVal_221)
        Me._picPara_5.Controls.Add(Me._lblParaVal_220)
        Me._picPara_5.Controls.Add(Me._lblParaName_229)
        Me._picPara_5.Controls.Add(Me._lblParaName_228)
        Me._picPara_5.Controls.Add(Me._lblParaName_227)
        Me._picPara_5.Controls.Add(Me._lblParaName_226)
        Me._picPara_5.Controls.Add(Me._lblParaName_225)
        Me._picPara_5.Controls.Add(Me._lblParaName_224)
        Me._picPara_5.Controls.Add(Me._lblParaName_223)
        Me._picPara_5.Controls.Add(Me._lblParaName_222)
        Me._picPara_5.Controls.Add(Me._lblParaName_221)
        Me._picPara_5.Controls.Add(Me._lblParaName_220)
        Me._picPara_5.Controls.Add(Me._lblParaNo_229)
        Me._picPara_5.Controls.Add(Me._lblParaNo_228)
        Me._picPara_5.Controls.Add(Me._lblParaNo_227)
        Me._picPara_5.Controls.Add(Me._lblParaNo_226)
        Me._picPara_5.Controls.Add(Me._lblParaNo_225)
        Me._picPara_5.Controls.Add(Me._lblParaNo_224)
        Me._picPara_5.Controls.Add(Me._lblParaNo_223)
        Me._picPara_5.Controls.Add(Me._lblParaNo_222)
        Me._picPara_5.Controls.Add(Me._lblParaNo_221)
        Me._picPara_5.Controls.Add(Me._lblParaNo_220)
        Me._picPara_5.Controls.Add(Me._Label2_11)
        Me._picPara_5.Controls.Add(Me._Label1_12)
        Me._picPara_5.Controls.Add(Me._lblNo_11)
        Me._picPara_5.Controls.Add(Me._lblParaVal_219)
        Me._picPara_5.Controls.Add(Me._lblParaVal_218)
        Me._picPara_5.Controls.Add(Me._lblParaVal_217)
        Me._picPara_5.Controls.Add(Me._lblParaVal_216)
        Me._picPara_5.Controls.Add(Me._lblParaVal_215)
        Me._picPara_5.Controls.Add(Me._lblParaVal_214)
        Me._picPara_5.Controls.Add(Me._lblParaVal_213)
        Me._picPara_5.Controls.Add(Me._lblParaVal_212)
        Me._picPara_5.Controls.Add(Me._lblParaVal_211)
        Me._picPara_5.Controls.Add(Me._lblParaVal_210)
        Me._picPara_5.Controls.Add(Me._lblParaName_219)
        Me._picPara_5.Controls.Add(Me._lblParaName_218)
        Me._picPara_5.Controls.Add(Me._lblParaName_217)
        Me._picPara_5.Controls.Add(Me._lblParaName_216)
        Me._picPara_5.Controls.Add(Me._lblParaName_215)
        Me._picPara_5.Controls.Add(Me._lblParaName_214)
        Me._picPara_5.Controls.Add(Me._lblParaName_213)
        Me._picPara_5.Controls.Add(Me._lblParaName_212)
        Me._picPara_5.Controls.Add(Me._lblParaName_211)
        Me._picPara_5.Controls.Add(Me._lblParaName_210)
    End Sub
#End Region

End Class
