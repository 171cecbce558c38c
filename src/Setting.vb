' Builds the chart series for RMS loads and motions against heading, for polar RMS plots, and for
' still-water static load curves, always on the first chart group of the chart passed in. The
' routines share module-level globals. glNPlots counts the series and is reset when a new plot
' starts. It goes up by one before each Y fill, and in polar mode it also picks the speed index
' that the Y routines read. X data are written first (headings, stations or load positions); then
' SetYRmsUni or SetYRmsScr fills Y, and the legends are set last. Static curves are added one
' series at a time through StaticYdata, which leaves an empty series ready for the next curve.
Option Strict Off
Option Explicit On
Imports C1.Win.C1Chart

Module modSettingRMSData

    ' Purpose:  Prepare to plot RMS loads or motions as function of heading
    Public Sub SetRMS(ByRef chrtMainChart As C1Chart)

        ' With no headings there is nothing to plot and no last heading to size the X axis from,
        ' so the chart is left as it is.
        If giNsd = 0 Then Exit Sub

        Call SetUnitLabels()

        chrtMainChart.ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.XYPlot

        chrtMainChart.Header.Visible = False

        ' A new plot starts the series count again; otherwise the new curve is added beside the
        ' ones already drawn.
        If frmMain.radNew.Checked Then
            glNPlots = 0
            Call ResetYminmax()
        End If

        'Set up the X and Y data
        glNPlots = glNPlots + 1
        ' Only the first series gets its X values set here; later series copy them through
        ' CopyTheXData, so curves added later share the same X points.
        If glNPlots = 1 Then 'Pass the chart the X and Y axis data
            chrtMainChart.ChartGroups(0).ChartData.SeriesList.RemoveAll()
            Call AddANewDataSeries(chrtMainChart, glNPlots)

            Dim i As Integer
            ' Axial loads by station use load positions as X, one point per station, with no
            ' closing point.
            If giMotLoad = LOADS And giXaxis = 1 Then  'special case for stationwise axial loads
                chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).PointData.Length = giNstLoad
                For i = 1 To giNstLoad
                    chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).X(i - 1) = gfXstLoad(i - 1)
                Next i
                Call StationPlot()
            Else
                Call ResetChart(chrtMainChart)
                Call HeadXAxis(gfPsdir(giNsd - 1), chrtMainChart)
                For i = 1 To giNsd
                    chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).X(i - 1) = gfPsdir(i - 1)
                Next i
                ' This extra X point at 360 pairs with the Y value for heading 0 that the Y
                ' routines put at index giNsd, which closes the curve around the circle. The index
                ' is 0 rather than glNPlots - 1 here, but glNPlots is always 1 in this branch.
                chrtMainChart.ChartGroups(0).ChartData(0).X(giNsd) = 360
                frmMain.cboHead.Enabled = False
                frmMain.cboPosition.Enabled = True
            End If
        End If

        If glNPlots > 1 Then
            Call AddANewDataSeries(chrtMainChart, glNPlots)
            Call CopyTheXData(chrtMainChart, glNPlots)
        End If


        ' Unidirectional seas, or SHIPMO7 files, read stored RMS values. Short-crested seas from
        ' SHIPMO6 files are computed by CalcShort.
        If giUniShort = UNIDIR Or giDataSource = SHIPMO7 Then
            Call SetYRmsUni(chrtMainChart)
        Else
            Call SetYRmsScr(chrtMainChart)
        End If

        Call SetRmsLegends(chrtMainChart)

    End Sub

    ''' <summary>
    ''' Fills Y from stored RMS arrays. Load values are divided by 1000 before plotting.
    ''' </summary>
    Private Sub SetYRmsUni(ByRef chrtMainChart As C1Chart)
        Dim idir As Integer, sx As String = ""

        ' In polar mode, series n plots speed n - 1, so the third series added shows speed index
        ' 2.
        If giPlot = POLAR And Not gbPolarSpd Then giSpeed = glNPlots - 1 '(NOTE: glnplots starts at 1 not 0)
        ' Any combo left with no selection (-1) leaves this series without Y data.
        If giSpeed = -1 Or giSea = -1 Or giResp = -1 Or giTime = -1 Then Exit Sub

        If giUniShort = UNIDIR Then
            sx = " in Unidirectional Seas"
            If glIspec > 4 Then sx = " in Directional Seas"
        End If
        If giUniShort = SHCREST Then sx = " in Short-Crested Seas"

        Call SetYdefaults(chrtMainChart, 1)

        If giMotLoad = LOADS Then 'RMS loads specified
            If giXaxis = 0 Then
                If gbFP0 Then
                    For idir = 0 To giNsd - 1
                        Call SetYdata(idir, gfRmsLoad(giSpeed, giSea, giResp, giPos, idir) / 1000, chrtMainChart)
                    Next idir
                    Call SetYdata(giNsd, gfRmsLoad(giSpeed, giSea, giResp, giPos, 0) / 1000, chrtMainChart)
                Else  'find the index for the zero-to-360 labeled station number
                    For idir = 0 To giNsd - 1
                        ' When gbFP0 is False the station order is reversed: with giNstLoad = 5
                        ' and giPos = 1, station index 3 is read.
                        Call SetYdata(idir, gfRmsLoad(giSpeed, giSea, giResp, giNstLoad - 1 - giPos, idir) / 1000, chrtMainChart)
                    Next idir
                    Call SetYdata(giNsd, gfRmsLoad(giSpeed, giSea, giResp, giNstLoad - 1 - giPos, 0) / 1000, chrtMainChart)
                End If
                frmMain.txtTitle2.Text = "RMS Loads at " & frmMain.cboPosition.Items(giPos).ToString & sx
                Call SetAxis("Y", 0.0, gfYMax, giNsd + 1, chrtMainChart)
            Else
                ' This gives one point per station at the chosen heading. When gbFP0 is False the
                ' points are written in reverse, so station 0 lands on the last X point.
                If gbFP0 Then
                    For idir = 0 To giNstLoad - 1
                        Call SetYdata(idir, gfRmsLoad(giSpeed, giSea, giResp, idir, giHead) / 1000, chrtMainChart)
                    Next idir
                Else
                    For idir = 0 To giNstLoad - 1
                        Call SetYdata(giNstLoad - 1 - idir, gfRmsLoad(giSpeed, giSea, giResp, idir, giHead) / 1000, chrtMainChart)
                    Next idir
                End If
                frmMain.txtTitle2.Text = "RMS Loads @ " & frmMain.cboHead.Items(giHead).ToString & " Degree Head" & sx
                Call SetAxis("Y", 0.0, gfYMax, giNstLoad, chrtMainChart)
            End If
        Else
            If giPos = CG Then   'RMS motions
                For idir = 0 To giNsd - 1
                    Call SetYdata(idir, gfRms(giSpeed, giSea, giTime, giResp, idir), chrtMainChart)
                Next idir
                Call SetYdata(giNsd, gfRms(giSpeed, giSea, giTime, giResp, 0), chrtMainChart)

                frmMain.txtTitle2.Text = "RMS Motions at the CG" & sx
            Else
                ' GetRmsx may also reset giResp, giTime and the time-base combo, so its result
                ' must be read before the index is used.
                giResp = GetRmsx()
                For idir = 0 To giNsd - 1
                    Call SetYdata(idir, gfRmsx(giSpeed, giSea, giResp, giPos - 1, idir), chrtMainChart)  'Pt is relative to LPP/2
                Next idir
                Call SetYdata(giNsd, gfRmsx(giSpeed, giSea, giResp, giPos - 1, 0), chrtMainChart) 'Pt is relative to LPP/2
                frmMain.txtTitle2.Text = "RMS Motions @ Position " & giPos & sx
            End If
        End If
    End Sub

    ''' <summary>
    ''' For short-crested SHIPMO6 data the RMS values are computed, not read. The loop below reads
    ''' gfShortCrest, so CalcShort has to run first.
    ''' </summary>
    Private Sub SetYRmsScr(ByRef chrtMainChart As C1Chart)
        Dim idir As Integer

        If giPlot = POLAR And Not gbPolarSpd Then giSpeed = glNPlots - 1 '(NOTE: glnplots starts at 1 not 0)
        If giSpeed = -1 Or giSea = -1 Or giResp = -1 Or giTime = -1 Then Exit Sub

        Call SetYdefaults(chrtMainChart, 1)

        If giPos = CG Then
            Call CalcShort(giSpeed, giSea, giTime, giResp, True)
            frmMain.txtTitle2.Text = "RMS Motions at the CG in Short-Crested Seas"
        Else
            giResp = GetRmsx()
            ' For a position, CalcShort gets the column from GetRmsx and the position instead of
            ' the time base, and the final False marks the non-CG case.
            Call CalcShort(giSpeed, giSea, giResp, giPos, False)
            frmMain.txtTitle2.Text = "RMS Motions at Position " & giPos & " in Short-Crested Seas"
        End If


        For idir = 0 To giNsd - 1
            Call SetYdata(idir, gfShortCrest(idir), chrtMainChart)
        Next idir
        ' Repeats heading 0 at index giNsd to close the curve.
        Call SetYdata(giNsd, gfShortCrest(0), chrtMainChart)  'close the loop

    End Sub

    ''' <summary>
    ''' Maps the selected response and time base to a column of the RMSx arrays. It starts from a
    ''' base column taken from giRmsx6 or giRmsx7 and adds a time-base offset. If neither data
    ''' source matches, the base column is 0.
    ''' </summary>
    Private Function GetRmsx() As Integer
        Dim l As Integer
        With frmMain
            giResp = .cboResp.SelectedIndex
            giTime = .cboTimeBase.SelectedIndex
            ' If either combo has no selection, column 0 is returned and the globals keep the -1
            ' values.
            If giResp < 0 Or giTime < 0 Then
                GetRmsx = 0
                Exit Function
            End If

            'Pick the right indexing depending on ShipM version
            If giDataSource = SHIPMO6 Then l = giRmsx6(giResp)
            If giDataSource = SHIPMO7 Then l = giRmsx7(giResp)

            'the parameters at different h/2 must be addressed here
            If giResp < 3 Then
                ' Responses 0-2 keep time bases 0-2 in consecutive columns. SHIPMO7, response 1,
                ' time base 2 gives 5 + 2 = 7.
                If giTime < 3 Then l = l + giTime
                'response parameters are only at 1st order. Reset
                If giTime > 2 Then Call SetComboItem(.cboTimeBase, 0)
            ElseIf giResp = 3 Then
                ' Response 3 has only time bases 0 and 1. For SHIPMO6 with time base 1 this gives
                ' 3 + 1 = 4.
                If giTime < 2 Then l = l + giTime 'readjust
                ' The combo is moved back to time base 0, but l keeps just the base column, so the
                ' column plotted is the one for time base 0.
                If giTime > 1 Then Call SetComboItem(.cboTimeBase, 0)
            ElseIf giResp < 8 Then
                ' Responses 4-7 start at time base 2. SHIPMO7, response 4, time base 3 gives 9 +
                ' 1 = 10.
                If giTime > 1 Then l = l + giTime - 2 'readjust
                ' For time bases 0 and 1 the combo moves to 2, and l stays at the base column,
                ' which is the column for time base 2.
                If giTime < 2 Then Call SetComboItem(.cboTimeBase, 2)
            Else
                ' Responses 8 and up return the base column with no time offset and leave the
                ' combo unchanged.
                GetRmsx = l
                Exit Function
            End If


            'load the return value from the routine
            GetRmsx = l

        End With
    End Function

    'Purpose: Set up the array that indexes the md0 response arrays for a
    '         given RMSx response parameter.
    Public Sub InitRmsXindices()

        'for Fcb format
        giRmsx6(0) = 0
        ' Only giRmsx6 sets entry 10, so response 10 has a base column only for SHIPMO6.
        giRmsx6(1) = 6
        ' The base values leave gaps so that the offsets GetRmsx adds fall on consecutive columns.
        ' In SHIPMO7, roll takes columns 0 to 2, sway takes 3 and 4, and total vertical
        ' acceleration takes 5 to 7.
        giRmsx6(2) = 14
        giRmsx6(3) = 3
        giRmsx6(4) = 10
        giRmsx6(5) = 12
        giRmsx6(6) = 20
        giRmsx6(7) = 18
        giRmsx6(8) = 9
        giRmsx6(9) = 17
        giRmsx6(10) = 5

        'for Eng format
        giRmsx7(0) = 0      'Roll
        giRmsx7(1) = 5      'Total Vert Acc
        giRmsx7(2) = 13     'Rel Wave Elev for Bow Slam
        giRmsx7(3) = 3      'Sway
        giRmsx7(4) = 9      'Lat Acc
        giRmsx7(5) = 11     'CG Lat Vel 1st Order
        giRmsx7(6) = 17     'Vert Vel 1st Order
        giRmsx7(7) = 19     'Slam Statistics
        giRmsx7(8) = 8      'Rel Wave Elev for Deck Wetness
        giRmsx7(9) = 16     'Vert Vel 3rd Order

    End Sub

    ''' <summary>
    ''' Draws a radar chart with either one series per speed or one series per call, where each
    ''' series holds one value per heading.
    ''' </summary>
    Public Sub SetPolar(ByRef chrtMainChart As C1Chart)
        Dim bOverWrite As Boolean
        Dim iSpeed As Integer
        Dim i As Integer
        Dim iHd As Integer


        Dim spd As Long
        iSpeed = 1
        iHd = 1
        ' giPlot = POLAR makes SetYRmsUni and SetYRmsScr take the speed from the series count.
        giPlot = POLAR   'polar plots associated with leftmost menu option -- see frmmain_load

        chrtMainChart.ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Radar
        chrtMainChart.Header.Visible = True

        'Add speed data series for polar version 2
        With frmMain
            ' In speed mode every speed gets its own series in a single call, so adding to the
            ' chart is turned off and the speed combo is reset.
            If Not gbPolarSpd Then '1 plot per new speed
                Call SetComboItem(.cboSpeed, 0)
                .radAdd.Checked = False
                .radAdd.Enabled = False

                Call ResetYminmax()

                spd = giNsp

                chrtMainChart.ChartGroups(0).ChartData.SeriesList.RemoveAll()
                For iSpeed = 1 To spd
                    Call AddANewDataSeries(chrtMainChart, iSpeed)
                Next iSpeed

                Call HeadXAxis(gfPsdir(giNsd - 1), chrtMainChart)

                ' The count starts at 0 and goes up inside the loop below, so the Y routines see
                ' 1, 2, … and read speeds 0, 1, ….
                glNPlots = 0
            Else '1 plot per new heading
                spd = 1

                If .radNew.Checked = True Then
                    Call ResetYminmax()
                    glNPlots = 0
                    .radAdd.Enabled = True
                    chrtMainChart.ChartGroups(0).ChartData.SeriesList.RemoveAll()
                    Call AddANewDataSeries(chrtMainChart, spd)
                    bOverWrite = False
                Else
                    ' In add mode only the newly added series is filled: with two series already
                    ' drawn, spd becomes 3 and the loop runs once, for series 3.
                    bOverWrite = True
                    spd = glNPlots + 1
                    Call AddANewDataSeries(chrtMainChart, spd)
                End If
            End If


            Call GetComboState()
            If giMotLoad = LOADS Then .cboHead.Enabled = False

            For i = 1 To spd
                ' Jumping i to spd skips the earlier series, which already hold their data.
                If bOverWrite = True Then i = spd
                chrtMainChart.ChartGroups(0).ChartData(i - 1).PointData.Length = giNsd + 1

                For iHd = 1 To giNsd
                    chrtMainChart.ChartGroups(0).ChartData(i - 1).X(iHd - 1) = gfPsdir(iHd - 1)
                Next iHd

                ' The closing point is placed at 0, so on the radar it falls on the first heading.
                chrtMainChart.ChartGroups(0).ChartData(i - 1).X(giNsd) = 0
                ' The count must go up before the Y fill, because the Y routines take the speed
                ' index from glNPlots - 1.
                glNPlots = glNPlots + 1

                'Set up the Y array

                If giUniShort = UNIDIR Or giDataSource = SHIPMO7 Then
                    Call SetYRmsUni(chrtMainChart)
                Else
                    Call SetYRmsScr(chrtMainChart)
                End If

                Call SetRmsLegends(chrtMainChart)
            Next i
        End With
        ' The Y axis is set once after all the series are filled, so gfYMin and gfYMax cover every
        ' curve.
        Call SetAxis("Y", gfYMin, gfYMax, giNsd + 1, chrtMainChart)
    End Sub

End Module

''' <summary>
''' Builds five station-wise series from the still-water data: weight, buoyancy, shear, bending
''' moment, and buoyancy minus weight.
''' </summary>
Module modSettingStaticData

    'Purpose: Set up the chart for static weights, buoyancies, shears and
    '         bending moments
    Public Sub SetStatic(ByRef chrtMainChart As C1Chart)
        Dim j As Integer

        ' SHIPMO6 files carry no static data.
        If giDataSource = SHIPMO6 Then
            MsgBox("No data available from ShipmoPC ver 2.x")
            Exit Sub
        End If

        If giNstLoad = 0 Then
            MsgBox("No load data was calculated.")
            Exit Sub
        End If

        chrtMainChart.ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.XYPlot
        giPlot = STATIK
        Call EnableCombos(False, giPlot)
        Call SetYdefaults(chrtMainChart, 3)

        'Add static data series
        chrtMainChart.ChartArea.Axes("Y").Text = "Magnitude"
        frmMain.txtTitle2.Text = "Still Water Loads, Shear and Bending Moment"
        glNPlots = 0
        Call ResetYminmax()
        glNPlots = glNPlots + 1
        chrtMainChart.ChartGroups(0).ChartData.SeriesList.RemoveAll()
        Call AddANewDataSeries(chrtMainChart, glNPlots)
        ' The first series is sized here; every later one is sized inside StaticYdata.
        chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).PointData.Length = giNsta

        'Set up X axis
        Call StationAxis(chrtMainChart)
        ' X runs over the station indices 0 to giNsta - 1.
        chrtMainChart.ChartArea.Axes("X").Max = giNsta - 1
        For j = 1 To giNsta
            chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).X(j - 1) = j - 1
        Next j

        ' Each StaticYdata call fills the current series and opens the next one. If glIout is
        ' neither unit system, none of these calls run and series 1 gets only the net curve.
        If glIout = BRITISH Then
            Call StaticYdata(gfSectWeight, 1, "Weight / 1.00E+03 (lb)", chrtMainChart)
            Call StaticYdata(gfBuoyancy, 1, "Buoyancy / 1.00E+03 (lb)", chrtMainChart)
            chrtMainChart.ChartArea.Axes("Y").AutoMax = True
            ' Shear and bending are divided by the value RangeStatic returns, which StaticYdata
            ' puts into the label as a power of ten.
            Call StaticYdata(gfStillShear, RangeStatic(gfStillShear, chrtMainChart), "Shear", chrtMainChart)
            Call StaticYdata(gfStillBend, RangeStatic(gfStillBend, chrtMainChart), "Bending", chrtMainChart)
        ElseIf glIout = SIUNITS Then
            Call StaticYdata(gfSectWeight, 1, "Weight (tonnes)", chrtMainChart)
            Call StaticYdata(gfBuoyancy, 1, "Buoyancy (tonnes)", chrtMainChart)
            chrtMainChart.ChartArea.Axes("Y").AutoMax = True
            Call StaticYdata(gfStillShear, RangeStatic(gfStillShear, chrtMainChart), "Shear", chrtMainChart)
            Call StaticYdata(gfStillBend, RangeStatic(gfStillBend, chrtMainChart), "Bending", chrtMainChart)
        End If

        ' This fills the series opened by the last StaticYdata call. With giNsta = 21 and gbFP0
        ' False, station 0 is plotted at point 20.
        For j = 0 To giNsta - 1
            If gbFP0 = False Then
                Call SetYdata(giNsta - 1 - j, gfBuoyancy(j) - gfSectWeight(j), chrtMainChart)
            Else
                Call SetYdata(j, gfBuoyancy(j) - gfSectWeight(j), chrtMainChart)
            End If
        Next j

        If glIout = BRITISH Then
            chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).Label = "Buoyancy-Weight / 1.00E+03 (lb)"
        Else
            chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).Label = "Buoyancy-Weight (tonnes)"
        End If

        Call StationPlot()

    End Sub

    ''' <summary>
    ''' Writes fVar / lMult into the current series, labels it, and then adds and sizes the next
    ''' series with shared X values. The caller then fills that new series.
    ''' </summary>
    Public Sub StaticYdata(ByVal fVar() As Single, ByVal lMult As Long, ByVal sLabel As String, ByRef chrtMainChart As C1Chart)

        Dim j As Integer

        For j = 0 To giNsta - 1
            If gbFP0 = False Then
                Call SetYdata(giNsta - 1 - j, fVar(j) / lMult, chrtMainChart)
            Else
                Call SetYdata(j, fVar(j) / lMult, chrtMainChart)
            End If
        Next j

        ' A divisor of 1 means the caller's label already carries its units. Otherwise a label
        ' starting with "S" gets force units and any other label gets moment units. For example,
        ' 1000 is formatted as "1.00E+03".
        If lMult = 1 Then
            chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).Label = sLabel
        ElseIf Left(sLabel, 1) = "S" Then
            If glIout = BRITISH Then
                chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).Label = sLabel & " / " & Format(lMult, "Scientific") & " (lb)"
            Else
                chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).Label = sLabel & " / " & Format(lMult, "Scientific") & " (N)"
            End If
        Else
            If glIout = BRITISH Then
                chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).Label = sLabel & " / " & Format(lMult, "Scientific") & " (ft-lb)"
            Else
                chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).Label = sLabel & " / " & Format(lMult, "Scientific") & " (N-m)"
            End If
        End If

        ' The next curve gets a new series here, so the last call always leaves one empty series
        ' for the caller.
        glNPlots = glNPlots + 1

        Call AddANewDataSeries(chrtMainChart, glNPlots)
        chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).PointData.Length = giNsta

        Call CopyTheXData(chrtMainChart, glNPlots)

    End Sub

End Module
