''' <summary>
''' Sets up the main chart's axes, legends and data series and keeps the global plot state in step
''' with them. SetPlot is the entry point when the plot kind or motion/load choice changes: it
''' records the new values in giMotLoad and giPlot, refills the response list and redraws, and the
''' axis routines then read giPlot, giNsta, giNsd and gbFP0 to size the X and Y axes. SetRaoLegends
''' builds titles and series labels from the current combo selections, remembering the previous
''' call's selections in static variables. SetYdata writes one point into the newest series and
''' widens the shared gfYMin/gfYMax extremes, and AddANewDataSeries appends a series and styles it
''' by its plot number.
''' </summary>
Module modSettingChartComponents

    ''' <summary>
    ''' Returns at once when both the motion/load choice and the plot type match the stored ones, so
    ''' the refill and redraw below run only on a real change.
    ''' </summary>
    Sub SetPlot(ByVal iNewMotion As Integer, ByVal iNewPlot As Integer)

        'exit if nothing changed
        If iNewMotion = giMotLoad And iNewPlot = giPlot Then Exit Sub

        'get new values
        giMotLoad = iNewMotion

        'if a new plot reset the veriables to beginning conditions
        'this reset has to occur due to the way setcombo is called (least likely to throw a glitch or endress loop)
        If giPlot <> iNewPlot Then FillPositions(frmMain.cboPosition)
        ' giPlot must be updated only after the comparison above, which needs the old plot type to
        ' decide whether positions are refilled.
        giPlot = iNewPlot

        'reset the positions and reset the response
        ResetYminmax()
        ' The response list is rebuilt for the new plot and its first item selected, so any
        ' earlier response choice is dropped on every change.
        FillResponse(frmMain.cboResp)
        SetComboItem(frmMain.cboResp, 0)
        SetUnitLabels()
        radNewClickRoutine()

    End Sub

    ''' <summary>
    ''' iPlotType defaults to 1, so callers that omit it get the non-symmetric branch.
    ''' </summary>
    Sub SetYdefaults(ByRef chrtMainChart As C1.Win.C1Chart.C1Chart, Optional ByVal iPlotType As Integer = 1)

        ' Min and the tick spacing are left to the chart in both branches; only the origin, Max
        ' and axis side differ.
        chrtMainChart.ChartArea.Axes("Y").AutoMin = True
        chrtMainChart.ChartArea.Axes("Y").AutoMinor = True
        chrtMainChart.ChartArea.Axes("Y").AutoMajor = True

        ' With type 3, AutoMax is switched off, so Max keeps whatever value was last set on the
        ' axis while the origin is pinned at zero.
        If iPlotType = 3 Then
            'SYMMETRIC USE AUTOORIGIN FALSE TO SET ZERO ORIGIN
            chrtMainChart.ChartArea.Axes("Y").AutoOrigin = False
            chrtMainChart.ChartArea.Axes("Y").Origin = 0
            chrtMainChart.ChartArea.Axes("Y").AutoMax = False
            ' East places the Y axis on the right-hand side; the other branch puts it back on the
            ' West side.
            chrtMainChart.ChartArea.Axes("Y").Compass = C1.Win.C1Chart.CompassEnum.East
            chrtMainChart.ChartArea.Axes("Y").GridMajor.AutoSpace = True

        Else
            'EXTREME PLOT
            chrtMainChart.ChartArea.Axes("Y").AutoMax = True    'set to false if polar
            ' Here the chart chooses both the origin and the maximum from the data.
            chrtMainChart.ChartArea.Axes("Y").AutoOrigin = True
            chrtMainChart.ChartArea.Axes("Y").Compass = C1.Win.C1Chart.CompassEnum.West


        End If

    End Sub

    ''' <summary>
    ''' Fixed scale for phase angles: the axis spans -180 to 180, labels every 60 (-180, -120, ...
    ''' 180) and grid lines every 30.
    ''' </summary>
    Sub SetYPhaseScale(ByRef chrtMainChart As C1.Win.C1Chart.C1Chart)
        chrtMainChart.ChartArea.Axes("Y").Text = "Phase"

        chrtMainChart.ChartArea.Axes("Y").Min = -180
        chrtMainChart.ChartArea.Axes("Y").Max = 180
        chrtMainChart.ChartArea.Axes("Y").Origin = 0
        chrtMainChart.ChartArea.Axes("Y").GridMajor.Spacing = 30
        chrtMainChart.ChartArea.Axes("Y").UnitMajor = 60
        chrtMainChart.ChartArea.Axes("Y").UnitMinor = 30
        chrtMainChart.ChartArea.Axes("Y").AnnoFormatString = "#.0"
    End Sub

    'changed chart name 5.11
    Sub ResetChart(ByRef chrtMainChart As C1.Win.C1Chart.C1Chart)
        ' Only the X direction is reset; StationAxis may reverse it again when gbFP0 is set.
        chrtMainChart.ChartArea.Axes("X").Reversed = False

    End Sub


    ''' <summary>
    ''' RAO enables the frequency combo and disables the station combo; RMS enables the heading
    ''' combo and disables the position combo; other plot types leave the combos as they are.
    ''' </summary>
    Sub StationPlot()
        ' STATIK keeps its own X axis. Plots other than RAO and RMS only get the station axis here.
        If giPlot <> STATIK Then StationAxis(frmMain.C1Chart1)
        If giPlot = RAO Then 'RAO
            frmMain.cboFreq.Enabled = True
            frmMain.cboStation.Enabled = False
            Exit Sub
        End If

        If giPlot = RMS Then 'RMS
            frmMain.cboHead.Enabled = True
            frmMain.cboPosition.Enabled = False
            Exit Sub

        End If
    End Sub


    ''' <summary>
    ''' The X axis covers station indices 0 to giNsta - 1; with giNsta = 21 it runs 0 to 20,
    ''' labelled and gridded every 2 stations with a tick at each one.
    ''' </summary>
    Sub StationAxis(ByRef chrtMainChart As C1.Win.C1Chart.C1Chart)

        chrtMainChart.ChartArea.Axes("X").Text = "Station"

        chrtMainChart.ChartArea.Axes("X").Min = 0
        chrtMainChart.ChartArea.Axes("X").Max = giNsta - 1
        chrtMainChart.ChartArea.Axes("X").GridMajor.Spacing = 2
        chrtMainChart.ChartArea.Axes("X").UnitMajor = 2
        chrtMainChart.ChartArea.Axes("X").UnitMinor = 1
        chrtMainChart.ChartArea.Axes("X").AnnoFormatString = "#"

        ' gbFP0 decides the direction of the station axis, so station 0 is drawn at the right-hand
        ' end when it is set.
        If gbFP0 = True Then
            chrtMainChart.ChartArea.Axes("X").Reversed = True
        Else
            chrtMainChart.ChartArea.Axes("X").Reversed = False
        End If

    End Sub

    ''' <summary>
    ''' Sets the X axis for a frequency range, accepting the two limits in either order.
    ''' </summary>
    Sub FreqXAxis(ByVal fMin As Double, ByVal fMax As Double, ByRef chrtMainChart As C1.Win.C1Chart.C1Chart)
        Dim fUnitMajor As Double
        Dim fGridSpace As Double
        Dim fYrange As Double
        Dim iMajor As Integer
        Dim fHigh, fLow As Single
        'Caliberated for w

        If fMin > fMax Then  '3.99Freq Input Error corrected here
            ' Swapped limits are put back in order: fMin = 2.0, fMax = 0.2 gives fLow = 0.2, fHigh
            ' = 2.0 and a range of 1.8.
            fLow = CSng(fMax)
            fHigh = CSng(fMin)
        Else
            fLow = CSng(fMin)
            fHigh = CSng(fMax)
        End If

        fYrange = fHigh - fLow

        ' The grid spacing comes from Xrange for this range; major labels fall on every second
        ' grid line and minor ticks on each one.
        Xrange(fYrange, fGridSpace, iMajor)
        fUnitMajor = fGridSpace * 2

        ' Only the maximum is fixed; the minimum is left to the chart, so fLow serves only to
        ' measure the range.
        chrtMainChart.ChartArea.Axes("X").AutoMin = True
        chrtMainChart.ChartArea.Axes("X").Max = fHigh
        chrtMainChart.ChartArea.Axes("X").GridMajor.Spacing = fGridSpace
        chrtMainChart.ChartArea.Axes("X").UnitMajor = fUnitMajor
        chrtMainChart.ChartArea.Axes("X").UnitMinor = fGridSpace


    End Sub

    ''' <summary>
    ''' The static labels keep the combo selections from the previous call until they are refreshed
    ''' further down.
    ''' </summary>
    Sub SetRaoLegends(ByRef chrtMainChart As C1.Win.C1Chart.C1Chart, ByRef frmMain As frmMain)
        Static sHeadLabel As String
        Static sFreqLabel As String
        Static sStatLabel As String
        Static sRespLabel As String
        Static sSpeedLabel As String
        Dim sYaxisTitle As String

        ' The header is cleared because the title is shown in txtTitle2 and folded into the Y axis
        ' text.
        chrtMainChart.Header.Text = ""

        'the title is written in the sub axis
        sYaxisTitle = chrtMainChart.ChartArea.Axes("Y").Text

        'figure out the plot title for the 1  (not rms, rms plots completely different
        With chrtMainChart.ChartGroups(0)

            ' This two-plot branch runs before the static labels are refreshed, so it labels
            ' series 0 with the selections in force at the previous call.
            If glNPlots = 2 Then
                'RAO Frequency Response in Regular Waves @ W
                If giMotLoad = LOADS Then 'for response with load
                    frmMain.txtTitle2.Text = "RAO Frequency Response in Regular Waves"
                    If frmMain.cboStation.Enabled = True Or frmMain.cboFreq.Enabled = True Then

                        frmMain.txtTitle2.Text = frmMain.txtTitle2.Text
                    ElseIf frmMain.cboXAxis.SelectedIndex = 4 Then
                        frmMain.txtTitle2.Text = frmMain.txtTitle2.Text & " @ W freq=" & frmMain.cboFreq.SelectedItem.ToString

                    ElseIf frmMain.cboXAxis.SelectedIndex <> 4 Then
                        frmMain.txtTitle2.Text = frmMain.txtTitle2.Text & " @ " & frmMain.cboStation.SelectedItem.ToString
                    End If
                End If
                'bodes only

                If frmMain.cboResp.Enabled = True Then
                    ' With the response combo enabled, the series is named after the response and
                    ' the speed and heading go into the Y axis title.
                    sYaxisTitle = sYaxisTitle & " @ " & sSpeedLabel & ", " & sHeadLabel
                    .ChartData(0).Label = sRespLabel
                Else
                    ' Otherwise the response leads the Y title and the first enabled combo in the
                    ' order heading, speed, frequency, station names series 0.
                    sYaxisTitle = sRespLabel & " " & sYaxisTitle

                    If frmMain.cboHead.Enabled = True Then
                        sYaxisTitle = sYaxisTitle & " @ " & sSpeedLabel
                        .ChartData(0).Label = sHeadLabel
                    ElseIf frmMain.cboSpeed.Enabled = True Then
                        sYaxisTitle = sYaxisTitle & " @ " & sHeadLabel
                        .ChartData(0).Label = sSpeedLabel
                    ElseIf frmMain.cboFreq.Enabled = True Then
                        .ChartData(0).Label = sFreqLabel
                        sYaxisTitle = sYaxisTitle & " @ " & sSpeedLabel & ", " & sHeadLabel
                    ElseIf frmMain.cboStation.Enabled = True Then
                        sYaxisTitle = sYaxisTitle & " @ " & sSpeedLabel & ", " & sHeadLabel
                        .ChartData(0).Label = sStatLabel
                    End If

                End If


            End If

        End With

        chrtMainChart.ChartArea.Axes("Y").Text = sYaxisTitle

        ' Response, speed and heading are read without a Nothing check, while frequency and
        ' station labels are only refreshed when something is selected.
        sRespLabel = frmMain.cboResp.SelectedItem.ToString
        sSpeedLabel = frmMain.cboSpeed.SelectedItem.ToString & " kt"
        sHeadLabel = frmMain.cboHead.SelectedItem.ToString & " deg"
        If Not (frmMain.cboFreq.SelectedItem Is Nothing) Then sFreqLabel = "w=" & frmMain.cboFreq.SelectedItem.ToString
        If Not (frmMain.cboStation.SelectedItem Is Nothing) Then sStatLabel = "Stat." & frmMain.cboStation.SelectedItem.ToString

        ' With one plot, loads add either the frequency (X axis choice 4) or the selected station
        ' to the title.
        If glNPlots = 1 Then
            frmMain.txtTitle2.Text = "RAO Frequency Response in Regular Waves"

            'RAO Frequency Response in Regular Waves @ W (or station)
            If giMotLoad = LOADS Then 'for response with load
                If frmMain.cboXAxis.SelectedIndex = 4 Then
                    frmMain.txtTitle2.Text = frmMain.txtTitle2.Text & " @ W freq=" & frmMain.cboFreq.SelectedItem.ToString
                End If
                If frmMain.cboXAxis.SelectedIndex <> 4 Then
                    frmMain.txtTitle2.Text = frmMain.txtTitle2.Text & " @ " & frmMain.cboStation.SelectedItem.ToString
                End If
            End If

            'bodes only
            chrtMainChart.ChartGroups(0).ChartData(0).Label = sRespLabel & ", " & sSpeedLabel & ", " & sHeadLabel
            chrtMainChart.Legend.Visible = True
        Else
            ' The newest series, at index glNPlots - 1, takes the label of each enabled combo in
            ' turn, so the last enabled one in the order response, speed, heading, frequency,
            ' station wins; with speed and station both enabled it gets the station label.
            If frmMain.cboResp.Enabled = True Then
                chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).Label = sRespLabel
            End If

            If frmMain.cboSpeed.Enabled = True Then
                chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).Label = sSpeedLabel
            End If

            If frmMain.cboHead.Enabled = True Then
                chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).Label = sHeadLabel
            End If

            If frmMain.cboFreq.Enabled = True Then
                chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).Label = sFreqLabel
            End If

            If frmMain.cboStation.Enabled = True Then
                chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).Label = sStatLabel
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes point i of the newest series, index glNPlots - 1.
    ''' </summary>
    Sub SetYdata(ByVal i As Integer, ByVal fVal As Single, ByRef chrtMainChart As C1.Win.C1Chart.C1Chart)

        chrtMainChart.ChartGroups(0).ChartData(glNPlots - 1).Y(i) = fVal


        'SET THE MINMAX IS IMAGINARY NUMBERS HERE
        If fVal > gfYMax Then gfYMax = fVal
        If fVal < gfYMin Then gfYMin = fVal

    End Sub

    ''' <summary>
    ''' A maximum above 270 is widened to a full 360 circle (300 becomes 360); 270 or less is used
    ''' as given (180 stays 180).
    ''' </summary>
    Sub HeadXAxis(ByVal fMax As Single, ByRef chrtMainChart As C1.Win.C1Chart.C1Chart)
        Dim fmax1 As Single
        If fMax > 270 Then
            fmax1 = 360
        Else
            fmax1 = fMax
        End If

        With chrtMainChart
            'added .length to change .length make NSD = NPt+1 v 5.11
            'NPT is the number of plot points but when using 0 to 180 with .length=Nsd
            'The Length param isZERO BASED and ADDS a redundant point so need to be increased
            .ChartGroups(0).ChartData(0).PointData.Length = giNsd + 1

            ' Headings run from 0 to the chosen maximum, gridded every 30 degrees and labelled
            ' every 60.
            .ChartArea.Axes("X").Text = "Relative Heading"


            .ChartArea.Axes("X").Min = 0

            .ChartArea.Axes("X").Max = fmax1
            .ChartArea.Axes("X").GridMajor.Spacing = 30
            .ChartArea.Axes("X").UnitMajor = 60
            .ChartArea.Axes("X").UnitMinor = 30

            .ChartArea.Axes("X").AnnoFormatString = ""
        End With

    End Sub

    ''' <summary>
    ''' Sets the scale of the named axis from a data range and sets series 0 to hold lNpt points.
    ''' </summary>
    Sub SetAxis(ByVal sAxis As String, ByVal fMin As Double, ByVal fMax As Double, ByVal lNpt As Long, ByRef chrtMainChart As C1.Win.C1Chart.C1Chart)
        Dim fUnitMajor As Double
        Dim fGridSpace As Double
        Dim fYrange As Double
        Dim iMajor As Integer

        'VARIFY Y Axis Now zero based  timeplot  (ADDED LATER RAO IS -?)
        If giPlot = POLAR Then fMin = 0

        ' For polar plots fMin is forced to 0 above, so the range is simply fMax.
        fYrange = fMax - fMin
        ' The grid spacing comes from PolarRange, and major units are twice that spacing.
        Call PolarRange(fYrange, fGridSpace, iMajor)
        fUnitMajor = fGridSpace * 2

        With chrtMainChart
            .ChartArea.Axes(sAxis).UnitMajor = fUnitMajor
            .ChartArea.Axes(sAxis).Min = fMin
            ' Max is rounded up past fMax to the next major unit: with a major unit of 2, fMax =
            ' 7.3 gives (3 + 1) * 2 = 8, and fMax = 8 gives (4 + 1) * 2 = 10, so the top is always
            ' strictly above fMax.
            .ChartArea.Axes(sAxis).Max = (Int(fMax / fUnitMajor) + 1) * fUnitMajor
            .ChartArea.Axes(sAxis).GridMajor.Spacing = fGridSpace
            .ChartArea.Axes(sAxis).UnitMinor = fGridSpace
            .ChartArea.Axes(sAxis).AnnoFormat = C1.Win.C1Chart.FormatEnum.NumericManual
            .ChartArea.Axes(sAxis).AnnoFormatString = "#"
            .ChartGroups(0).ChartData.SeriesList(0).PointData.Length = lNpt
        End With
    End Sub


    ''' <summary>
    ''' The newly added series is assumed to sit at index iPlotNumber - 1, so the caller must pass
    ''' the count of series including the new one.
    ''' </summary>
    Sub AddANewDataSeries(ByRef chrtMainChart As C1.Win.C1Chart.C1Chart, ByVal iPlotNumber As Integer)
        'Add the new dataseries (iNplot will return the current number of plots)
        chrtMainChart.ChartGroups(0).ChartData.SeriesList.AddNewSeries()

        'Plot symbol for each type
        Select Case iPlotNumber
            ' Each plot number from 1 to 8 gets its own symbol and color pairing; any other number
            ' leaves the new series with the chart's default style.
            Case 1
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.Tri
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).SymbolStyle.Color = System.Drawing.Color.Red
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).LineStyle.Color = System.Drawing.Color.Red
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.Solid
            Case 2
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.Box
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).SymbolStyle.Color = System.Drawing.Color.Blue
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).LineStyle.Color = System.Drawing.Color.Blue
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.Solid
            Case 3
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.Dot
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).SymbolStyle.Color = System.Drawing.Color.Green
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).LineStyle.Color = System.Drawing.Color.Green
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.Solid
            Case 4
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.Diamond
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).SymbolStyle.Color = System.Drawing.Color.Pink
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).LineStyle.Color = System.Drawing.Color.Pink
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.Solid
            Case 5
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.VerticalLine
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).SymbolStyle.Color = System.Drawing.Color.Red
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).LineStyle.Color = System.Drawing.Color.Blue
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.Solid
            Case 6
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.Tri
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).SymbolStyle.Color = System.Drawing.Color.Blue
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).LineStyle.Color = System.Drawing.Color.Red
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.Solid
            Case 7
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.Tri
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).SymbolStyle.Color = System.Drawing.Color.Pink
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).LineStyle.Color = System.Drawing.Color.Green
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.Solid
            Case 8
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.Dot
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).SymbolStyle.Color = System.Drawing.Color.LightBlue
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).LineStyle.Color = System.Drawing.Color.Blue
                chrtMainChart.ChartGroups(0).ChartData(iPlotNumber - 1).LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.Solid
        End Select

    End Sub

End Module
