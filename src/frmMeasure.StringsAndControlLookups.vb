' Loads the measurement form's visible text from string tables and gives typed access to numbered
' controls by name. StrInit works only by side effects. It sets control captions through
' GetStrTblMea, fills the shared frmMeasureStr array with further strings, and attaches tooltips
' from a second table, GetStrTblTip, through ToolTip1. The accessor functions each join a fixed
' prefix to the index's decimal text and pass that name to getObj, then cast the result to a
' scroll bar or label type. StrInit reads the control arrays and writes frmMeasureStr, so it must
' run once those exist; otherwise a null or index exception is raised partway through.
Partial Class frmMeasure
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The result is always 0, whatever the lookups return, so a caller cannot learn from it
    ''' whether any string was missing.
    ''' </summary>
    Private Function StrInit() As Short
        ' Each caption key is the form name, the control name and ".Caption" written out
        ' literally, so renaming a control in code leaves its key unchanged and the table entry
        ' must be renamed to match.
        frmTrigAndOr.Text = GetStrTblMea("frmMeasure.frmTrigAndOr.Caption")
        frmMeaType.Text = GetStrTblMea("frmMeasure.frmMeaType.Caption")
        frmMea.Text = GetStrTblMea("frmMeasure.frmMea.Caption")
        frmSaveFileType.Text = GetStrTblMea("frmMeasure.frmSaveFileType.Caption")
        frmSaveFile.Text = GetStrTblMea("frmMeasure.frmSaveFile.Caption")
        frmMeaData.Text = GetStrTblMea("frmMeasure.frmMeaData.Caption")
        frmMeaOperate.Text = GetStrTblMea("frmMeasure.frmMeaOperate.Caption")
        frmTrig.Text = GetStrTblMea("frmMeasure.frmTrig.Caption")

        ' For indexed controls the index is part of the key text, so lblDataNum(2) reads
        ' "frmMeasure.lblDataNum(2).Caption". The lblDataNum and lblTrgDataNum arrays must hold at
        ' least four elements, indexes 0 to 3, or an IndexOutOfRangeException stops the remaining
        ' assignments.
        lblSampling.Text = GetStrTblMea("frmMeasure.lblSampling.Caption")
        lblMeaTotalTime.Text = GetStrTblMea("frmMeasure.lblMeaTotalTime.Caption")
        lblDataNum(0).Text = GetStrTblMea("frmMeasure.lblDataNum(0).Caption")
        lblDataNum(1).Text = GetStrTblMea("frmMeasure.lblDataNum(1).Caption")
        lblDataNum(2).Text = GetStrTblMea("frmMeasure.lblDataNum(2).Caption")
        lblDataNum(3).Text = GetStrTblMea("frmMeasure.lblDataNum(3).Caption")
        cmdSelFlow.Text = GetStrTblMea("frmMeasure.cmdSelFlow.Caption")
        cmdSelTrigDout.Text = GetStrTblMea("frmMeasure.cmdSelTrigDout.Caption")
        lblSaveFileFolder.Text = GetStrTblMea("frmMeasure.lblSaveFileFolder.Caption")
        lblSaveFileName.Text = GetStrTblMea("frmMeasure.lblSaveFileName.Caption")
        cmdSetFolder.Text = GetStrTblMea("frmMeasure.cmdSetFolder.Caption")
        lblState.Text = GetStrTblMea("frmMeasure.lblState.Caption")
        cmdCommStart.Text = GetStrTblMea("frmMeasure.cmdCommStart.Caption")
        cmdCommStop.Text = GetStrTblMea("frmMeasure.cmdCommStop.Caption")
        cmdMeasureStart.Text = GetStrTblMea("frmMeasure.cmdMeasureStart.Caption")
        cmdMeasureStop.Text = GetStrTblMea("frmMeasure.cmdMeasureStop.Caption")
        lblTrgDataNum(0).Text = GetStrTblMea("frmMeasure.lblTrgDataNum(0).Caption")
        lblTrgDataNum(1).Text = GetStrTblMea("frmMeasure.lblTrgDataNum(1).Caption")
        lblTrgDataNum(2).Text = GetStrTblMea("frmMeasure.lblTrgDataNum(2).Caption")
        lblTrgDataNum(3).Text = GetStrTblMea("frmMeasure.lblTrgDataNum(3).Caption")
        lblTrigData.Text = GetStrTblMea("frmMeasure.lblTrigData.Caption")
        lblTrig.Text = GetStrTblMea("frmMeasure.lblTrig.Caption")
        lblEdge.Text = GetStrTblMea("frmMeasure.lblEdge.Caption")
        lblPretrig.Text = GetStrTblMea("frmMeasure.lblPretrig.Caption")
        ' Only the first two optMeaMode entries, indexes 0 and 1, get captions here, so the array
        ' needs at least two elements.
        optMeaMode(0).Text = GetStrTblMea("frmMeasure.optMeaMode(0).Caption")
        optMeaMode(1).Text = GetStrTblMea("frmMeasure.optMeaMode(1).Caption")
        lblTrigEnb.Text = GetStrTblMea("frmMeasure.lblTrigEnb.Caption")
        cmdEnd.Text = GetStrTblMea("frmMeasure.cmdEnd.Caption")

        ' The frmMeasureStr slots run from 1 to 43, and slot 0 is never assigned here, so the
        ' array's upper bound must be at least 43. These keys carry no "frmMeasure." prefix and no
        ' ".Caption" suffix, unlike the control keys above.
        frmMeasureStr(1) = GetStrTblMea("frmMeasureStr(1)")
        frmMeasureStr(2) = GetStrTblMea("frmMeasureStr(2)")
        frmMeasureStr(3) = GetStrTblMea("frmMeasureStr(3)")
        frmMeasureStr(4) = GetStrTblMea("frmMeasureStr(4)")
        frmMeasureStr(5) = GetStrTblMea("frmMeasureStr(5)")
        frmMeasureStr(6) = GetStrTblMea("frmMeasureStr(6)")
        frmMeasureStr(7) = GetStrTblMea("frmMeasureStr(7)")
        frmMeasureStr(8) = GetStrTblMea("frmMeasureStr(8)")
        frmMeasureStr(9) = GetStrTblMea("frmMeasureStr(9)")
        frmMeasureStr(10) = GetStrTblMea("frmMeasureStr(10)")
        frmMeasureStr(11) = GetStrTblMea("frmMeasureStr(11)")
        frmMeasureStr(12) = GetStrTblMea("frmMeasureStr(12)")
        frmMeasureStr(13) = GetStrTblMea("frmMeasureStr(13)")
        frmMeasureStr(14) = GetStrTblMea("frmMeasureStr(14)")
        frmMeasureStr(15) = GetStrTblMea("frmMeasureStr(15)")
        frmMeasureStr(16) = GetStrTblMea("frmMeasureStr(16)")
        frmMeasureStr(17) = GetStrTblMea("frmMeasureStr(17)")
        frmMeasureStr(18) = GetStrTblMea("frmMeasureStr(18)")
        frmMeasureStr(19) = GetStrTblMea("frmMeasureStr(19)")
        frmMeasureStr(20) = GetStrTblMea("frmMeasureStr(20)")
        frmMeasureStr(21) = GetStrTblMea("frmMeasureStr(21)")
        frmMeasureStr(22) = GetStrTblMea("frmMeasureStr(22)")
        frmMeasureStr(23) = GetStrTblMea("frmMeasureStr(23)")
        frmMeasureStr(24) = GetStrTblMea("frmMeasureStr(24)")
        frmMeasureStr(25) = GetStrTblMea("frmMeasureStr(25)")
        frmMeasureStr(26) = GetStrTblMea("frmMeasureStr(26)")
        frmMeasureStr(27) = GetStrTblMea("frmMeasureStr(27)")
        frmMeasureStr(28) = GetStrTblMea("frmMeasureStr(28)")
        frmMeasureStr(29) = GetStrTblMea("frmMeasureStr(29)")
        frmMeasureStr(30) = GetStrTblMea("frmMeasureStr(30)")
        frmMeasureStr(31) = GetStrTblMea("frmMeasureStr(31)")
        frmMeasureStr(32) = GetStrTblMea("frmMeasureStr(32)")
        frmMeasureStr(33) = GetStrTblMea("frmMeasureStr(33)")
        frmMeasureStr(34) = GetStrTblMea("frmMeasureStr(34)")
        frmMeasureStr(35) = GetStrTblMea("frmMeasureStr(35)")
        frmMeasureStr(36) = GetStrTblMea("frmMeasureStr(36)")
        frmMeasureStr(37) = GetStrTblMea("frmMeasureStr(37)")
        frmMeasureStr(38) = GetStrTblMea("frmMeasureStr(38)")
        frmMeasureStr(39) = GetStrTblMea("frmMeasureStr(39)")
        frmMeasureStr(40) = GetStrTblMea("frmMeasureStr(40)")
        frmMeasureStr(41) = GetStrTblMea("frmMeasureStr(41)")
        frmMeasureStr(42) = GetStrTblMea("frmMeasureStr(42)")
        frmMeasureStr(43) = GetStrTblMea("frmMeasureStr(43)")

        ' Tooltip text comes from a separate table than captions, keyed by control name plus
        ' ".tooltiptext". A control can appear in one table and not the other: optTrigType and
        ' txtPreTrigPer get a tooltip here but no caption.
        ToolTip1.SetToolTip(txtSamplingTime, GetStrTblTip("frmMeasure.txtSamplingTime.tooltiptext"))
        ToolTip1.SetToolTip(cmdSelFlow, GetStrTblTip("frmMeasure.cmdSelFlow.tooltiptext"))
        ToolTip1.SetToolTip(cmdSelTrigDout, GetStrTblTip("frmMeasure.cmdSelTrigDout.tooltiptext"))
        ToolTip1.SetToolTip(txtSaveFolder, GetStrTblTip("frmMeasure.txtSaveFolder.tooltiptext"))
        ToolTip1.SetToolTip(txtSaveFileName, GetStrTblTip("frmMeasure.txtSaveFileName.tooltiptext"))
        ToolTip1.SetToolTip(cmdSetFolder, GetStrTblTip("frmMeasure.cmdSetFolder.tooltiptext"))
        ToolTip1.SetToolTip(lblState, GetStrTblTip("frmMeasure.lblState.tooltiptext"))
        ToolTip1.SetToolTip(cmdCommStart, GetStrTblTip("frmMeasure.cmdCommStart.tooltiptext"))
        ToolTip1.SetToolTip(cmdCommStop, GetStrTblTip("frmMeasure.cmdCommStop.tooltiptext"))
        ToolTip1.SetToolTip(cmdMeasureStart, GetStrTblTip("frmMeasure.cmdMeasureStart.tooltiptext"))
        ToolTip1.SetToolTip(cmdMeasureStop, GetStrTblTip("frmMeasure.cmdMeasureStop.tooltiptext"))
        ToolTip1.SetToolTip(lblTrgDataNum(0), GetStrTblTip("frmMeasure.lblTrgDataNum(0).tooltiptext"))
        ToolTip1.SetToolTip(lblTrgDataNum(1), GetStrTblTip("frmMeasure.lblTrgDataNum(1).tooltiptext"))
        ToolTip1.SetToolTip(lblTrgDataNum(2), GetStrTblTip("frmMeasure.lblTrgDataNum(2).tooltiptext"))
        ToolTip1.SetToolTip(lblTrgDataNum(3), GetStrTblTip("frmMeasure.lblTrgDataNum(3).tooltiptext"))
        ToolTip1.SetToolTip(cmdEnd, GetStrTblTip("frmMeasure.cmdEnd.tooltiptext"))
        ToolTip1.SetToolTip(optTrigType(0), GetStrTblTip("frmMeasure.optTrigType(0).tooltiptext"))
        ToolTip1.SetToolTip(optTrigType(1), GetStrTblTip("frmMeasure.optTrigType(1).tooltiptext"))
        ToolTip1.SetToolTip(txtPreTrigPer, GetStrTblTip("frmMeasure.txtPreTrigPer.tooltiptext"))
        ' VB identifiers ignore case, so cmbtrigEdgetype is the same control array as the one
        ' named cmbTrigEdgeType in the key string. The key string itself is passed as written.
        ToolTip1.SetToolTip(cmbtrigEdgetype(0), GetStrTblTip("frmMeasure.cmbTrigEdgeType(0).tooltiptext"))
        ToolTip1.SetToolTip(cmbtrigEdgetype(1), GetStrTblTip("frmMeasure.cmbTrigEdgeType(1).tooltiptext"))
        ToolTip1.SetToolTip(cmbtrigEdgetype(2), GetStrTblTip("frmMeasure.cmbTrigEdgeType(2).tooltiptext"))
        ToolTip1.SetToolTip(cmbtrigEdgetype(3), GetStrTblTip("frmMeasure.cmbTrigEdgeType(3).tooltiptext"))
        ' The udcTrigLebel, chkTrigEnb, lblValue and cmbMeaData arrays, like cmbtrigEdgetype, are
        ' read at indexes 0 through 3, so each needs four elements.
        ToolTip1.SetToolTip(udcTrigLebel(0), GetStrTblTip("frmMeasure.udcTrigLebel(0).tooltiptext"))
        ToolTip1.SetToolTip(udcTrigLebel(1), GetStrTblTip("frmMeasure.udcTrigLebel(1).tooltiptext"))
        ToolTip1.SetToolTip(udcTrigLebel(2), GetStrTblTip("frmMeasure.udcTrigLebel(2).tooltiptext"))
        ToolTip1.SetToolTip(udcTrigLebel(3), GetStrTblTip("frmMeasure.udcTrigLebel(3).tooltiptext"))
        ToolTip1.SetToolTip(chkTrigEnb(0), GetStrTblTip("frmMeasure.chkTrigEnb(0).tooltiptext"))
        ToolTip1.SetToolTip(chkTrigEnb(1), GetStrTblTip("frmMeasure.chkTrigEnb(1).tooltiptext"))
        ToolTip1.SetToolTip(chkTrigEnb(2), GetStrTblTip("frmMeasure.chkTrigEnb(2).tooltiptext"))
        ToolTip1.SetToolTip(chkTrigEnb(3), GetStrTblTip("frmMeasure.chkTrigEnb(3).tooltiptext"))
        ToolTip1.SetToolTip(lblValue(0), GetStrTblTip("frmMeasure.lblValue(0).tooltiptext"))
        ToolTip1.SetToolTip(lblValue(1), GetStrTblTip("frmMeasure.lblValue(1).tooltiptext"))
        ToolTip1.SetToolTip(lblValue(2), GetStrTblTip("frmMeasure.lblValue(2).tooltiptext"))
        ToolTip1.SetToolTip(lblValue(3), GetStrTblTip("frmMeasure.lblValue(3).tooltiptext"))
        ToolTip1.SetToolTip(cmbMeaData(0), GetStrTblTip("frmMeasure.cmbMeaData(0).tooltiptext"))
        ToolTip1.SetToolTip(cmbMeaData(1), GetStrTblTip("frmMeasure.cmbMeaData(1).tooltiptext"))
        ToolTip1.SetToolTip(cmbMeaData(2), GetStrTblTip("frmMeasure.cmbMeaData(2).tooltiptext"))
        ToolTip1.SetToolTip(cmbMeaData(3), GetStrTblTip("frmMeasure.cmbMeaData(3).tooltiptext"))
        ToolTip1.SetToolTip(optSaveFileType(0), GetStrTblTip("frmMeasure.optSaveFileType(0).tooltiptext"))
        ToolTip1.SetToolTip(optSaveFileType(1), GetStrTblTip("frmMeasure.optSaveFileType(1).tooltiptext"))
        ToolTip1.SetToolTip(lblMaxTime, GetStrTblTip("frmMeasure.lblMaxTime.tooltiptext"))
        ' This key ends in ".ToolTipText" rather than the ".tooltiptext" form used above, so its
        ' table entry must carry the same spelling as this string.
        ToolTip1.SetToolTip(lblMeaState, GetStrTblTip("frmMeasure.lblMeaState.ToolTipText"))

        ' Reached only when every lookup and assignment above completes, because nothing in the
        ' method catches an exception.
        Return 0
    End Function

    ''' <summary>
    ''' The name is the prefix followed directly by the index, so index 3 gives "_hsbScale_3". CType
    ''' throws InvalidCastException if getObj returns an object of another type, and a Nothing
    ''' result passes through as Nothing.
    ''' </summary>
    Private Function _hsbScale_(ByVal index As Integer) As System.Windows.Forms.HScrollBar
        Return CType(getObj("_hsbScale_" & index.ToString()), System.Windows.Forms.HScrollBar)
    End Function

    ''' <summary>
    ''' The index is not range-checked here, so any integer produces a name. What happens when no
    ''' control has that name is decided by getObj.
    ''' </summary>
    Private Function _hsbTimeData_(ByVal index As Integer) As System.Windows.Forms.HScrollBar
        Return CType(getObj("_hsbTimeData_" & index.ToString()), System.Windows.Forms.HScrollBar)
    End Function

    ''' <summary>
    ''' This returns a VScrollBar, so the control registered under "_vsbDataFS_" plus the index must
    ''' be a vertical scroll bar, or the cast fails.
    ''' </summary>
    Private Function _vsbDataFS_(ByVal index As Integer) As System.Windows.Forms.VScrollBar
        Return CType(getObj("_vsbDataFS_" & index.ToString()), System.Windows.Forms.VScrollBar)
    End Function

    ''' <summary>
    ''' The name differs from _hsbScale_ only in its prefix, so index 0 gives "_vsbScale_0" here and
    ''' "_hsbScale_0" there, and each resolves to a separate control.
    ''' </summary>
    Private Function _vsbScale_(ByVal index As Integer) As System.Windows.Forms.VScrollBar
        Return CType(getObj("_vsbScale_" & index.ToString()), System.Windows.Forms.VScrollBar)
    End Function

    ''' <summary>
    ''' The label accessors from here on all cast to Label. Swapping a named label for another
    ''' control type would make its accessor throw at the cast.
    ''' </summary>
    Private Function _lblTrigName_(ByVal index As Integer) As System.Windows.Forms.Label
        Return CType(getObj("_lblTrigName_" & index.ToString()), System.Windows.Forms.Label)
    End Function

    Private Function _lblMeaDataUnit_(ByVal index As Integer) As System.Windows.Forms.Label
        Return CType(getObj("_lblMeaDataUnit_" & index.ToString()), System.Windows.Forms.Label)
    End Function

    Private Function _lblTrigUnit_(ByVal index As Integer) As System.Windows.Forms.Label
        Return CType(getObj("_lblTrigUnit_" & index.ToString()), System.Windows.Forms.Label)
    End Function

    ''' <summary>
    ''' lblDataNum(n) in StrInit indexes an array directly, while this accessor resolves
    ''' "_lblDataNum_" plus n through getObj. The two paths find the same label only if getObj maps
    ''' that name to the array element.
    ''' </summary>
    Private Function _lblDataNum_(ByVal index As Integer) As System.Windows.Forms.Label
        Return CType(getObj("_lblDataNum_" & index.ToString()), System.Windows.Forms.Label)
    End Function

    ''' <summary>
    ''' The index is turned into text with Integer.ToString, so a negative index such as -1 yields
    ''' "_lblTrgDataNum_-1".
    ''' </summary>
    Private Function _lblTrgDataNum_(ByVal index As Integer) As System.Windows.Forms.Label
        Return CType(getObj("_lblTrgDataNum_" & index.ToString()), System.Windows.Forms.Label)
    End Function

    Private Function _lblScale_(ByVal index As Integer) As System.Windows.Forms.Label
        Return CType(getObj("_lblScale_" & index.ToString()), System.Windows.Forms.Label)
    End Function

    Private Function _lblTimeData_(ByVal index As Integer) As System.Windows.Forms.Label
        Return CType(getObj("_lblTimeData_" & index.ToString()), System.Windows.Forms.Label)
    End Function

    ''' <summary>
    ''' Together with _lblParaName_ and _lblParaVal_, this accessor looks up its label with its own
    ''' prefix but the same index, so index 5 asks getObj for "_lblParaNo_5", "_lblParaName_5" and
    ''' "_lblParaVal_5".
    ''' </summary>
    Private Function _lblParaNo_(ByVal index As Integer) As System.Windows.Forms.Label
        Return CType(getObj("_lblParaNo_" & index.ToString()), System.Windows.Forms.Label)
    End Function

    Private Function _lblParaName_(ByVal index As Integer) As System.Windows.Forms.Label
        Return CType(getObj("_lblParaName_" & index.ToString()), System.Windows.Forms.Label)
    End Function

    Private Function _lblParaVal_(ByVal index As Integer) As System.Windows.Forms.Label
        Return CType(getObj("_lblParaVal_" & index.ToString()), System.Windows.Forms.Label)
    End Function

    ''' <summary>
    ''' The prefix ends in the digit 2 and is followed directly by the index, so index 10 gives
    ''' "_lblDVal2_10".
    ''' </summary>
    Private Function _lblDVal2_(ByVal index As Integer) As System.Windows.Forms.Label
        Return CType(getObj("_lblDVal2_" & index.ToString()), System.Windows.Forms.Label)
    End Function

    ''' <summary>
    ''' Because prefix and index are joined with nothing between them, index 10 here gives
    ''' "_lblDVal1_10". That name is shared only with index 0 of any prefix "_lblDVal1_1", and no
    ''' accessor in this class uses that prefix.
    ''' </summary>
    Private Function _lblDVal1_(ByVal index As Integer) As System.Windows.Forms.Label
        Return CType(getObj("_lblDVal1_" & index.ToString()), System.Windows.Forms.Label)
    End Function

    Private Function _lblValue_(ByVal index As Integer) As System.Windows.Forms.Label
        Return CType(getObj("_lblValue_" & index.ToString()), System.Windows.Forms.Label)
    End Function

    Private Function _lblNo_(ByVal index As Integer) As System.Windows.Forms.Label
        Return CType(getObj("_lblNo_" & index.ToString()), System.Windows.Forms.Label)
    End Function

    ''' <summary>
    ''' As with _lblDVal1_, the digit in the prefix is followed directly by the index, so index 0
    ''' asks for "_Label1_0".
    ''' </summary>
    Private Function _Label1_(ByVal index As Integer) As System.Windows.Forms.Label
        Return CType(getObj("_Label1_" & index.ToString()), System.Windows.Forms.Label)
    End Function

    Private Function _Label2_(ByVal index As Integer) As System.Windows.Forms.Label
        Return CType(getObj("_Label2_" & index.ToString()), System.Windows.Forms.Label)
    End Function

    ''' <summary>
    ''' _lblDI_ and _lblDO_ differ only in the last prefix letter, so a mistyped prefix string would
    ''' silently read the other label set rather than fail.
    ''' </summary>
    Private Function _lblDI_(ByVal index As Integer) As System.Windows.Forms.Label
        Return CType(getObj("_lblDI_" & index.ToString()), System.Windows.Forms.Label)
    End Function

    Private Function _lblDO_(ByVal index As Integer) As System.Windows.Forms.Label
        Return CType(getObj("_lblDO_" & index.ToString()), System.Windows.Forms.Label)
    End Function

    Private Function _lblHome_(ByVal index As Integer) As System.Windows.Forms.Label
        Return CType(getObj("_lblHome_" & index.ToString()), System.Windows.Forms.Label)
    End Function

    ''' <summary>
    ''' This returns one label by its computed name. It is distinct from the lblTrig control
    ''' captioned in StrInit, which is used there without an index.
    ''' </summary>
    Private Function _lblTrig_(ByVal index As Integer) As System.Windows.Forms.Label
        Return CType(getObj("_lblTrig_" & index.ToString()), System.Windows.Forms.Label)
    End Function
End Class
