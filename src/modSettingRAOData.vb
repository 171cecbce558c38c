' Fills a C1Chart XY plot with RAO curves, either motion responses or loads, as magnitude or
' phase, against the X axis chosen in frmMain.cboXAxis. SetRAO is the entry point. It counts
' overlaid plots in the shared glNPlots and builds X values for the first series: wave frequency,
' wave/ship length ratio, non-dimensional frequency or station positions. Later series copy those
' X values, and then one Y setter, or EncounterFreq, reads the global RAO arrays indexed by
' giSpeed, giHead, giResp and the station or frequency selection. Y scales are set up only while
' plot 1 is drawn, so overlays keep that scale.
Option Strict Off
Option Explicit On

Imports C1.Win.C1Chart
Imports System.Math
Imports System.Windows.Forms

Module modSettingRAOData
''' <summary>
''' Range of encounter frequencies kept between calls. EncounterFreq resets the pair only on the
''' first plot, so on later overlays FreqXAxis receives whatever Range_fV has left in them across
''' all plots so far.
''' </summary>
Private fRaoXmax As Single
Private fRaoXmin As Single

Public Sub SetRAO(ByRef chrtMainChart As C1.Win.C1Chart.C1Chart)

    chrtMainChart.ChartGroups(0).ChartType = Chart2DTypeEnum.XYPlot

    chrtMainChart.Header.Visible = False

    Dim iPassCntr As Integer

    ' The combos are re-enabled only when no plot exists yet; the first-plot branch below then
    ' disables cboFreq unless the station axis is chosen.
    If glNPlots = 0 Then
        With frmMain
            .cboSpeed.Enabled = True
            .cboXAxis.Enabled = True
            .cboHead.Enabled = True
            .cboFreq.Enabled = True
            .cboStation.Enabled = True
        End With
    End If

    SetUnitLabels()

    ' Starting a new plot discards the overlay count and the shared Y range, so the increment
    ' below makes this plot number 1 and the series list is rebuilt.
    If frmMain.radNew.Checked Then
        glNPlots = 0
        ResetYminmax()
    End If

    glNPlots = glNPlots + 1

    If glNPlots = 1 Then 'First plot

        chrtMainChart.ChartGroups(0).ChartType = Chart2DTypeEnum.XYPlot

        ' Remove Data
        chrtMainChart.ChartGroups(0).ChartData.SeriesList.RemoveAll()

        ' After RemoveAll the added series is index 0, which equals glNPlots - 1 here; the X
        ' builders below write to that index.
        AddANewDataSeries(chrtMainChart, glNPlots)

        ' Selection 1 (encounter frequency) builds no X here; EncounterFreq below does it.
        If frmMain.cboXAxis.SelectedIndex = 0 Then   'Frequency in Radians/Sec
            WaveFreq(DIMEN, chrtMainChart)
        End If

        If frmMain.cboXAxis.SelectedIndex = 2 Then   'Wave Length / Ship Length
            WaveToShipRatio(chrtMainChart)
        End If

        If frmMain.cboXAxis.SelectedIndex = 3 Then
            WaveFreq(NODIM, chrtMainChart) 'Non-Dimensional
        End If

        If frmMain.cboXAxis.SelectedIndex = 4 Then   'Response Station

            ' Station axis: one point per station, X taken from gfXstLoad; with giNstLoad = 10,
            ' points 0..9 get gfXstLoad(0..9).
            chrtMainChart.ChartGroups(0).ChartData(0).PointData.Length = giNstLoad

            For iPassCntr = 1 To giNstLoad

                chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).X(iPassCntr - 1) = gfXstLoad(iPassCntr - 1)

            Next iPassCntr

            StationPlot()

        Else

            ' On frequency-type axes the frequency combo has no use, and the station combo picks
            ' which load station is read.
            ResetChart(chrtMainChart)

            frmMain.cboFreq.Enabled = False
            frmMain.cboStation.Enabled = True

        End If

    End If

    If glNPlots > 1 Then 'More that one plot

        ' Overlays reuse the first series' X values so curves line up point for point.
        AddANewDataSeries(chrtMainChart, glNPlots)

        CopyTheXData(chrtMainChart, glNPlots)

    End If

    ' Encounter frequency handles both loads and responses and builds its own X, so it takes
    ' precedence over the load/response split.
    If frmMain.cboXAxis.SelectedIndex = 1 Then
        EncounterFreq(chrtMainChart)

    ElseIf giMotLoad = LOADS Then 'Loads
        If giMagPhs = MAGNITUDE Then 'Amp
            SetYRaoAmpLoad(chrtMainChart)
        End If
        If giMagPhs = PHASE Then 'Phase
            SetYRaoPhsLoad(chrtMainChart)
        End If

    Else 'Response
        If giMagPhs = MAGNITUDE Then 'Amp
            SetYRaoAmp(chrtMainChart)
        End If
        If giMagPhs = PHASE Then 'Phase
            SetYRaoPhs(chrtMainChart)
        End If
    End If

    SetRaoLegends(chrtMainChart, frmMain)

End Sub


''' <summary>
''' Sets the target series to the length of series 0 and copies each X value. If series 0 is empty
''' the loop never runs and the target length is left unchanged.
''' </summary>
Sub CopyTheXData(ByRef chrtMainChart As C1.Win.C1Chart.C1Chart, ByVal iPlotNum As Integer)

    Dim iLen As Integer
    Dim iPnt As Integer

    iLen = chrtMainChart.ChartGroups(0).ChartData(0).PointData.Length

    For iPnt = 0 To iLen - 1
        chrtMainChart.ChartGroups(0).ChartData(iPlotNum - 1).PointData.Length = iLen
        chrtMainChart.ChartGroups(0).ChartData(iPlotNum - 1).X(iPnt) = chrtMainChart.ChartGroups(0).ChartData(0).X(iPnt)
    Next iPnt

End Sub

Sub EncounterFreq(ByRef chrtMainChart As C1.Win.C1Chart.C1Chart)

    Dim iFreqPassCntr As Integer
    Dim iPassStation As Integer
    Dim fWe As Single
    Dim fRaoYdata As Double

    chrtMainChart.ChartArea.Axes("X").Reversed = False
    chrtMainChart.ChartArea.Axes("X").Text = "Encounter Frequency"

    ' On the first plot this discards the series SetRAO prepared and starts again with giNw points
    ' and fresh range sentinels.
    If glNPlots = 1 Then
        chrtMainChart.ChartGroups(0).ChartData.SeriesList.RemoveAll()
        AddANewDataSeries(chrtMainChart, glNPlots)
        chrtMainChart.ChartGroups(0).ChartData(0).PointData.Length = giNw

        fRaoXmin = 3.0E+38F
        fRaoXmax = -3.0E+38F

        If giMagPhs = MAGNITUDE Then 'Amplitude 

            SetYdefaults(chrtMainChart, 1)

            If giMotLoad = LOADS Then
                chrtMainChart.ChartArea.Axes("Y").Text = "Load Magnitude (Non-dimensional)"
            End If

        Else 'Phase Scale

            SetYPhaseScale(chrtMainChart)

            If giMotLoad = LOADS Then 'Loads
                chrtMainChart.ChartArea.Axes("Y").Text = "Load Phase (Non-dimensional)"
            End If

        End If

    End If

    ' And binds tighter than Or, so the -1 station check below applies only when loads are
    ' plotted.
    iPassStation = frmMain.cboStation.SelectedIndex
    ' As in the other setters, a -1 selection would fall outside the arrays, so nothing is plotted.
    If giSpeed = -1 Or giHead = -1 Or giResp = -1 Or giMotLoad = LOADS And iPassStation = -1 Then Exit Sub

    For iFreqPassCntr = 1 To giNw

        ' The i-th grid frequency is gfWmin + (i-1)*gfDw; with gfWmin 0.2 and gfDw 0.1, i = 3
        ' passes 0.4 to WeFun. X is written here for every plot, replacing the values CopyTheXData
        ' copied from series 0.
        fWe = WeFun(gfWmin + (iFreqPassCntr - 1) * gfDw)

        chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).X(iFreqPassCntr - 1) = fWe
        Range_fV(fWe, fRaoXmin, fRaoXmax)

        'Get RAO data
        If giMotLoad = LOADS Then 'Loads

            ' The station index comes straight from cboStation, with no gbFP0 mirroring as in the
            ' load setters.
            If giMagPhs = MAGNITUDE Then fRaoYdata = gfRaoLoadAmp(giSpeed, giHead, iPassStation, giResp, iFreqPassCntr - 1) 'or display for station 1 currently
            If giMagPhs = PHASE Then fRaoYdata = gfRaoLoadPhs(giSpeed, giHead, iPassStation, giResp, iFreqPassCntr - 1) 'Phase

        Else 'RAO

            If giMagPhs = MAGNITUDE Then fRaoYdata = gfRaoAmp(giSpeed, giHead, giResp, iFreqPassCntr - 1)
            If giMagPhs = PHASE Then fRaoYdata = gfRaoPhs(giSpeed, giHead, giResp, iFreqPassCntr - 1)

        End If

        chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).Y(iFreqPassCntr - 1) = fRaoYdata

        ' The running Y range lives in shared globals that ResetYminmax clears when a new plot
        ' starts.
        If fRaoYdata > gfYMax Then gfYMax = fRaoYdata
        If fRaoYdata < gfYMin Then gfYMin = fRaoYdata

    Next iFreqPassCntr

    ' The X axis is rescaled on every call, including overlays.
    FreqXAxis(fRaoXmin, fRaoXmax, chrtMainChart)

End Sub

''' <summary>
''' iFlag is compared only with NODIM; any other value plots the absolute frequency with a scale
''' factor of 1.
''' </summary>
Sub WaveFreq(ByVal iFlag As Integer, ByRef chrtMainChart As C1.Win.C1Chart.C1Chart)

    'iFlag 0 = Absolute Frequency
    'iFlag 1 = Non-Dimensional

    Dim iFreqPassCntr As Integer
    Dim fWave As Double
    Dim fWaveSngl As Single
    Dim fMin As Single
    Dim fMax As Single

    With chrtMainChart

        .ChartArea.Axes("X").Reversed = False

        ' Non-dimensional frequency is not offered for SHIPMO6 data. The combo is switched back to
        ' selection 0, and the X values are left unset.
        If iFlag = NODIM And giDataSource = SHIPMO6 Then 'Non-Dimensional and Full Ship
            frmMain.cboXAxis.SelectedIndex = 0
            Exit Sub
        End If

        If iFlag = NODIM Then
            ' Scale factor sqrt(L/GEE): if the metric length divided by GEE is 4, the factor is 2,
            ' and a frequency of 0.5 plots at 1.0.
            fWave = Sqrt(MetricDistance(gfShipL) / GEE)
            .ChartArea.Axes("X").Text = "Non-Dimensional Wave Frequency"
        Else
            fWave = 1
            .ChartArea.Axes("X").Text = "Wave Frequency"
        End If

        fMin = 3.0E+38F
        fMax = -3.0E+38F

        ' The later FreqXAxis call passes the range of the scaled values, which differs from this
        ' one when iFlag is NODIM.
        FreqXAxis(gfWmin, gfWmin + (giNw - 1) * gfDw, chrtMainChart)

        ' Only called from the first-plot branch, so glNPlots - 1 is 0 here.
        .ChartGroups(0).ChartData(glNPlots - 1).PointData.Length = giNw

        For iFreqPassCntr = 1 To giNw
            fWaveSngl = fWave * (gfWmin + (iFreqPassCntr - 1) * gfDw)
            .ChartGroups(0).ChartData(glNPlots - 1).X(iFreqPassCntr - 1) = fWaveSngl
            Range_fV(fWaveSngl, fMin, fMax)
        Next iFreqPassCntr

    End With

    FreqXAxis(fMin, fMax, chrtMainChart)

End Sub

''' <summary>
''' X values are LenRatioFun of each grid frequency. SHIPMO6 data falls back to selection 0, the
''' same way WaveFreq does.
''' </summary>
Private Sub WaveToShipRatio(ByRef chrtMainChart As C1.Win.C1Chart.C1Chart)

    If giDataSource = SHIPMO6 Then 'Full ship Data, no load data
        frmMain.cboXAxis.SelectedIndex = 0
        Exit Sub
    End If

    Dim iFreqPassCntr As Integer

    ' The axis range is LenRatioFun at the lowest and then the highest grid frequency, in that
    ' order.
    FreqXAxis(LenRatioFun(gfWmin), LenRatioFun(gfWmin + (giNw - 1) * gfDw), chrtMainChart)

    chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).PointData.Length = giNw

    For iFreqPassCntr = 1 To giNw
        chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).X(iFreqPassCntr - 1) = LenRatioFun(gfWmin + (iFreqPassCntr - 1) * gfDw)
    Next iFreqPassCntr

    chrtMainChart.ChartArea.Axes("X").Text = "Wave Length / Ship Length"

End Sub

''' <summary>
''' Fills Y with load phases, either one point per station at the chosen frequency or one point per
''' frequency at the chosen station.
''' </summary>
Public Sub SetYRaoPhsLoad(ByRef chrtMainChart As C1.Win.C1Chart.C1Chart)

    'Loads

    Dim iFreqPassCntr As Integer
    Dim iStation As Integer
    Dim iFreq As Integer
    Dim iPassStation As Integer

    ' An unset index returns before the Y scale or title is touched.
    If giSpeed = -1 Or giHead = -1 Or giResp = -1 Then

        Exit Sub

    End If

    If glNPlots = 1 Then
        SetYPhaseScale(chrtMainChart)
        chrtMainChart.ChartArea.Axes("Y").Text = "Load Phase (Non-dimensional)"
    End If

    If frmMain.cboXAxis.SelectedIndex = 4 Then 'Station

        ' Station axis: the frequency index comes from cboFreq, and each station becomes one
        ' point.
        iFreq = frmMain.cboFreq.SelectedIndex

        If gbFP0 Then 'Station 1 is 2nd point. Station 10 is 1st point
            For iStation = 0 To giNstLoad - 1
                SetYdata(iStation, gfRaoLoadPhs(giSpeed, giHead, iStation, giResp, iFreq), chrtMainChart)
            Next iStation
        Else 'Station 10 is 1st point. Station 1 is last point
            For iStation = 0 To giNstLoad - 1
                ' Mirrored order: with giNstLoad = 10, station 0 is written to point 9 and station
                ' 9 to point 0.
                SetYdata(giNstLoad - 1 - iStation, gfRaoLoadPhs(giSpeed, giHead, iStation, giResp, iFreq), chrtMainChart)
            Next iStation
        End If

        Exit Sub

    Else

        ' Frequency axis: giNw points, all from the one station chosen in cboStation.
        iPassStation = frmMain.cboStation.SelectedIndex

        If gbFP0 Then 'Station 1 is 2nd point. Station 10 is 1st point

            For iFreqPassCntr = 0 To giNw - 1
                SetYdata(iFreqPassCntr, _
                    gfRaoLoadPhs( _
                    giSpeed, giHead, iPassStation, giResp, iFreqPassCntr), chrtMainChart)
            Next iFreqPassCntr

        Else 'Station 10 is 1st point. Station 1 is last point

            ' Here the station index is mirrored rather than the point: with 10 stations,
            ' selection 2 reads station 7.
            For iFreqPassCntr = 0 To giNw - 1
                SetYdata(iFreqPassCntr, _
                    gfRaoLoadPhs(giSpeed, giHead, giNstLoad - 1 - iPassStation, giResp, iFreqPassCntr), chrtMainChart)
            Next iFreqPassCntr

        End If

    End If

End Sub

''' <summary>
''' Same layout as SetYRaoPhsLoad but with magnitude arrays and the default Y scale. It has no early
''' exit in the station branch, so the grid spacing at the end is set for both axes.
''' </summary>
Public Sub SetYRaoAmpLoad(ByRef chrtMainChart As C1.Win.C1Chart.C1Chart)

    'Loads
    Dim iFreqPassCntr As Integer
    Dim iStation As Integer
    Dim iFreq As Integer
    Dim iPassStation As Integer

    If giSpeed = -1 Or giHead = -1 Or giResp = -1 Then

        Exit Sub

    End If

    With frmMain

        If glNPlots = 1 Then
            SetYdefaults(chrtMainChart, 1)
            chrtMainChart.ChartArea.Axes("Y").Text = "Load Magnitude (Non-dimensional)"
        End If

        If .cboXAxis.SelectedIndex = 4 Then 'Station

            iFreq = .cboFreq.SelectedIndex

            If gbFP0 Then 'Station 1 is 2nd point. Station 10 is 1st point
                For iStation = 0 To giNstLoad - 1
                    SetYdata(iStation, gfRaoLoadAmp(giSpeed, giHead, iStation, giResp, iFreq), chrtMainChart)
                Next iStation
            Else 'Station 10 is 1st point. Station 1 is last point
                For iStation = 0 To giNstLoad - 1
                    SetYdata(giNstLoad - 1 - iStation, gfRaoLoadAmp(giSpeed, giHead, iStation, giResp, iFreq), chrtMainChart)
                Next iStation
            End If

        Else

            iPassStation = .cboStation.SelectedIndex

            If gbFP0 Then 'Station 1 is 2nd point. Station 10 is 1st point

                For iFreqPassCntr = 0 To giNw - 1
                    SetYdata(iFreqPassCntr, _
                        gfRaoLoadAmp( _
                        giSpeed, giHead, iPassStation, giResp, iFreqPassCntr), chrtMainChart)
                Next iFreqPassCntr

            Else 'Station 10 is 1st point. Station 1 is last point

                For iFreqPassCntr = 0 To giNw - 1
                    SetYdata(iFreqPassCntr, _
                        gfRaoLoadAmp(giSpeed, giHead, giNstLoad - 1 - iPassStation, giResp, iFreqPassCntr), chrtMainChart)
                Next iFreqPassCntr

            End If

        End If

        ' Major grid lines are tied to the Y axis major unit after the data is written, on every
        ' call.
        chrtMainChart.ChartArea.Axes("Y").GridMajor.Spacing = chrtMainChart.ChartArea.Axes("Y").UnitMajor

    End With

End Sub

''' <summary>
''' Response phase: one point per grid frequency, with no station index. The phase scale is applied
''' only on the first plot.
''' </summary>
Private Sub SetYRaoPhs(ByRef chrtMainChart As C1.Win.C1Chart.C1Chart)

    Dim iFreqPassCntr As Integer

    If giSpeed = -1 Or giHead = -1 Or giResp = -1 Then

        Exit Sub

    End If

    If glNPlots = 1 Then
        SetYPhaseScale(chrtMainChart)
    End If

    For iFreqPassCntr = 0 To giNw - 1
        SetYdata(iFreqPassCntr, gfRaoPhs(giSpeed, giHead, giResp, iFreqPassCntr), chrtMainChart)
    Next iFreqPassCntr

End Sub

''' <summary>
''' Response magnitude: the Y title is reset to "Magnitude" on every call, overlays included, while
''' SetYdefaults runs only for plot 1.
''' </summary>
Public Sub SetYRaoAmp(ByRef chrtMainChart As C1.Win.C1Chart.C1Chart)

    Dim iFreqPassCntr As Integer

    If giSpeed = -1 Or giHead = -1 Or giResp = -1 Then

        Exit Sub

    End If

    If glNPlots = 1 Then
        SetYdefaults(chrtMainChart, 1)
    End If

    chrtMainChart.ChartArea.Axes("Y").Text = "Magnitude"

    For iFreqPassCntr = 0 To giNw - 1
        ' Each frequency index doubles as the point index, so the Y values match the X values
        ' built by SetRAO or copied from series 0.
        SetYdata(iFreqPassCntr, gfRaoAmp(giSpeed, giHead, giResp, iFreqPassCntr), chrtMainChart)
    Next iFreqPassCntr

    chrtMainChart.ChartArea.Axes("Y").GridMajor.Spacing = chrtMainChart.ChartArea.Axes("Y").UnitMajor

End Sub

End Module
