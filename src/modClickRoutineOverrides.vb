' Handles the New/Add radio buttons and the response combo on frmMain; each routine updates
' controls and then redraws through PlotSwitchboard, which picks a chart routine from giPlot.
' Every handler returns at once while the shared gbIgnoreEvent flag is True.
Option Strict Off
Option Explicit On
Module modClickRoutineOverrides

    Sub radAddClickRoutine()

        If gbIgnoreEvent Then Exit Sub
        With frmMain
            ' The flag is raised around the uncheck so that a handler testing it, such as
            ' radNewClickRoutine, returns at once if the uncheck fires it.
            gbIgnoreEvent = True
            .radNew.Checked = False
            gbIgnoreEvent = False
            .radAdd.Checked = True
            If giPlot = RAO Then
                If giMagPhs = MAGNITUDE Then .mnuRAOMotionPhase.Enabled = False
                If giMagPhs = PHASE Then .mnuRAOMotionMag.Enabled = False
                .cboXAxis.Enabled = False
            End If

            If giPlot = RMS Then
                .cboResp.Enabled = False
                .cboTimeBase.Enabled = False
                .cboXAxis.Enabled = False
            End If
        End With
    End Sub

    Public Sub cboRespClickEvent()
        If gbIgnoreEvent Then Exit Sub

        gbPolarSpd = False
        If giPlot = RAO Then SetRaoControls("cboResp")
        SetUnitLabels()
        PlotSwitchboard()
    End Sub

    Sub radNewClickRoutine()
        If gbIgnoreEvent Then Exit Sub
        frmMain.radNew.Checked = True
        frmMain.radAdd.Checked = False
        glNPlots = 0
        SetMenuSelections()
        ' Only in LOADS mode is "Station" placed at position 4 of the x-axis list.
        If giMotLoad = LOADS Then AddComboItem(frmMain.cboXAxis, 4, "Station")
        SetComboVis()
        EnableCombos(True, giPlot)
        PlotSwitchboard()
    End Sub

    Public Sub PlotSwitchboard()
        '----------------------------------------------------------
        ' Check which plot needed and call plot routine accordingly
        '----------------------------------------------------------
        If Not gbDataLoaded Then Exit Sub
        ' Only RAO, RMS and POLAR are drawn here; STATIK or any other value leaves the chart as it
        ' is.
        If giPlot = RAO Then SetRAO(frmMain.C1Chart1)
        If giPlot = RMS Then SetRMS(frmMain.C1Chart1)
        If giPlot = POLAR Then SetPolar(frmMain.C1Chart1)
    End Sub

End Module
