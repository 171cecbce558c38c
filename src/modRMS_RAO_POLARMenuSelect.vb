Module modRMS_RAO_POLARMenuSelect

    ''' <summary>
    ''' Plot type RMS sets up an RMS chart and POLAR a polar chart. SetPlot overwrites giMotLoad and
    ''' giPlot, so anything that compares old and new values must run before it.
    ''' </summary>
    Sub RMS_MenuSelect(ByVal iWave As Integer, ByVal iNewMotLoad As Integer, ByVal iPlotType As Integer)
        If iPlotType = POLAR Then
            gbPolarSpd = False
        End If
        EnableCombos(True, iPlotType)
        giUniShort = iWave

        GetComboState()
        ResetChart(frmMain.C1Chart1)
        SetLoadComboVis(False)
        If iPlotType = RMS Then SetRmsControls("")
        SetComboVis()

        'create the new X Axed label and set the min and mac
        If iNewMotLoad = MOTION0 Then       'new plot is motion

            frmMain.C1Chart1.ChartArea.Axes("X").Reversed = False
            ' MOTION0 and MOTION1 are both motion plots, chosen by whether the CG is selected; loads
            ' use LOADS.
            If giPos = CG Then SetPlot(MOTION0, iPlotType)
            If giPos <> CG Then SetPlot(MOTION1, iPlotType)
        Else  'new plot is loads

            If frmMain.cboXAxis.SelectedIndex <> 2 Then frmMain.C1Chart1.ChartArea.Axes("X").Reversed = False
            ' Must run before SetPlot, because MapResponse compares against the old giMotLoad and
            ' giPlot that SetPlot replaces.
            Call MapResponse(iNewMotLoad, iPlotType)

            SetPlot(LOADS, iPlotType)
        End If

        FillPositions(frmMain.cboPosition) 'added v5.06
        If iPlotType = POLAR Then SetPolar(frmMain.C1Chart1)
        If iPlotType = RMS Then SetRMS(frmMain.C1Chart1)

    End Sub

    'this sub is used to map the response code when switcing back and forth between loads and motions
    'varibale don't exist except for responses
    'i.e.  heave response is the same for motions or motion/rudder motion/sway loads/heave loads but in the combo
    'the location of heave loads slips between heave and sway
    Sub MapResponse(ByVal iNewMotLoad As Integer, ByVal iPlotType As Integer)
        Dim ik As Integer
        ' Mapping runs only when staying on loads and switching to or from RAO, never for
        ' STATIK. Unlisted codes fall to 0.
        If iNewMotLoad <> LOADS Or giMotLoad <> LOADS Then Exit Sub
        If iPlotType = STATIK Or giPlot = STATIK Then Exit Sub
        If iPlotType <> RAO And giPlot <> RAO Or iPlotType = RAO And giPlot = RAO Then Exit Sub

        If iPlotType = RAO Then 'RAO have different map than rms
            'change motion response code to heave load and set combo
            If giResp = 0 Or giResp = 1 Then ik = 0
            If giResp = 2 Or giResp = 3 Then ik = 1
            If giResp = 6 Or giResp = 7 Then ik = 2
            If giResp = 8 Or giResp = 9 Then ik = 3
            If giResp = 4 Or giResp = 5 Then ik = 4
            CkSetCombo(giPos, frmMain.cboStation)
        Else
            If giResp = 0 Then ik = 0
            If giResp = 1 Then ik = 2
            If giResp = 2 Then ik = 6
            If giResp = 3 Then ik = 8
            If giResp = 4 Then ik = 4

            CkSetCombo(frmMain.cboStation.SelectedIndex, frmMain.cboPosition)
        End If

        SetComboItem(frmMain.cboResp, ik)
        giResp = ik

    End Sub

    Sub CkSetCombo(ByVal iSet As Integer, ByRef cboToSet As ComboBox)
        ' A -1 (no selection), or an index past the last item, selects item 0.
        If iSet <> -1 And iSet < cboToSet.Items.Count Then
            SetComboItem(cboToSet, iSet)
        Else
            SetComboItem(cboToSet, 0)
        End If
    End Sub

    Sub RAO_MenuSelect(ByVal iMagPhase As Integer, ByVal iNewMotLoad As Integer)
        Dim iXaxisTemp As Integer

        ' Motions read the X axis choice before item 4 is removed from the combo.
        If iNewMotLoad = MOTION0 Then giXaxis = frmMain.cboXAxis.SelectedIndex

        EnableCombos(True, RAO)

        'don't allow frequency plot for loads yet
        If iNewMotLoad = MOTION0 Then
            SetLoadComboVis(False)
            RemoveComboItem(frmMain.cboXAxis, 4)
        Else
            SetLoadComboVis(True)
        End If

        'temporary reset X axis variable to preserve it
        iXaxisTemp = giXaxis

        If giMagPhs <> iMagPhase Then radNewClickRoutine()

        giMagPhs = iMagPhase   'set giMagPhs after the radNewClick to what it was
        'map the response
        MapResponse(iNewMotLoad, RAO)

        'create the new X Axed label and set the min and mac
        SetPlot(iNewMotLoad, RAO)
        SetRAO(frmMain.C1Chart1)

        giXaxis = iXaxisTemp
        ' The restored choice may no longer exist after item 4 was removed, so an out-of-range
        ' index falls back to 0.
        If giXaxis < 0 Or giXaxis > frmMain.cboXAxis.Items.Count - 1 Then
            giXaxis = 0
        End If
        frmMain.cboXAxis.SelectedIndex = giXaxis

    End Sub


End Module
