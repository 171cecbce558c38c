''' <summary>
''' One test for each thing the user does with Plotmo, through frmMain's default instance as the
''' program joins it.
''' </summary>
Public Class JobTests

    <Fact>
    Public Sub Start()
        Dim f As frmMain = StartPlotmo()
        Assert.Equal({"5", "10", "15"}, f.cboSpeed.Items.Cast(Of String)())
        Assert.Equal(NSD, f.cboHead.Items.Count)
        Assert.Equal({"h=1, t=6", "h=2, t=8"}, f.cboSeaState.Items.Cast(Of String)())
        Assert.Equal({"CG", "Position 1", "Position 2"}, f.cboPosition.Items.Cast(Of String)())
        Assert.Equal({"Station 1", "Station 3", "Station 5", "Station 7", "Station 9"}, f.cboStation.Items.Cast(Of String)())
        Assert.Equal(NW, f.cboFreq.Items.Count)
        Assert.Equal("Stand-in ship, JONSWAP spectrum, spreading angle 0", Trim(f.txtTitle1.Text))
        Assert.Equal(1, SeriesCount(f))
        Assert.Equal("Surge, 5 kt, 0 deg", Series(f, 0).Label)
        For l As Integer = 0 To NW - 1
            ' X is the frequency as written, from 0.2 in steps of 0.1, so point 9 is 1.1.
            Assert.Equal(0.2 + 0.1 * l, Series(f, 0).X(l), 5)
            Assert.Equal(Value(0, 0, 0, l, 0), Series(f, 0).Y(l), 3)
        Next l
        ' A path with a space comes quoted on the command line.
        Dim sFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "Plotmo data", "Sample.PL7")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(sFile))
        WriteFile(sFile, 30)
        Dim oParse As Reflection.MethodInfo = GetType(frmMain).GetMethod("ParseCommandLine", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        RunClosingMessageBoxes(f, Sub() oParse.Invoke(f, {"""" & sFile & """"}))
        ' The second file was written with spreading angle 30, so gfAngle reading 30 shows that
        ' the quoted file was the one read.
        Assert.Equal(30, gfAngle)
    End Sub

    <Fact>
    Public Sub MotionRaoMagnitudeAndPhase()
        Dim f As frmMain = StartPlotmo()
        f.mnuRAOMotionPhase.PerformClick()
        Assert.Equal("Phase", Axis(f, "Y").Text)
        ' Phase(amplitude) is (amplitude Mod 360) - 180, so a phase plot is pinned to -180..180
        ' instead of taking its range from the data.
        Assert.Equal(-180, Axis(f, "Y").Min)
        Assert.Equal(180, Axis(f, "Y").Max)
        f.cboResp.SelectedIndex = 3
        For l As Integer = 0 To NW - 1
            ' Response 3 at frequency l has amplitude 300 + l, so its phase is 120 + l.
            Assert.Equal(Phase(Value(0, 0, 3, l, 0)), Series(f, 0).Y(l), 3)
        Next l
        f.mnuRAOMotionMag.PerformClick()
        f.cboResp.SelectedIndex = 3
        Assert.Equal(1, SeriesCount(f))
        ' Switching back to magnitude replaces the phase series instead of adding to it; the
        ' expected value is Value(0, 0, 3, 4, 0) = 304.
        Assert.Equal(Value(0, 0, 3, 4, 0), Series(f, 0).Y(4), 3)
    End Sub

    <Fact>
    Public Sub LoadRaoMagnitudeAndPhase()
        Dim f As frmMain = StartPlotmo()
        f.mnuRAOLoadMag.PerformClick()
        ' Station index 2 is the third load station, station 5, which the second title names.
        f.cboStation.SelectedIndex = 2
        f.cboResp.SelectedIndex = 1
        Assert.Equal("Load Magnitude (Non-dimensional)", Axis(f, "Y").Text)
        Assert.Equal("RAO Frequency Response in Regular Waves @ Station 5", f.txtTitle2.Text)
        For l As Integer = 0 To NW - 1
            ' Component 1 at station index 2 gives 1200 + l.
            Assert.Equal(Value(0, 1, 2, l, 0), Series(f, 0).Y(l), 3)
        Next l
        f.cboFreq.SelectedIndex = 3
        ' X-axis choice 4 plots one frequency across the load stations, so X takes the station
        ' numbers 1, 3, 5, 7, 9 and Y is 1103, 1203 and so on.
        f.cboXAxis.SelectedIndex = 4
        Assert.Equal("Station", Axis(f, "X").Text)
        For k As Integer = 0 To NSTLOAD - 1
            Assert.Equal(2 * k + 1, Series(f, 0).X(k))
            Assert.Equal(Value(0, 1, k, 3, 0), Series(f, 0).Y(k), 3)
        Next k
        f.mnuRAOLoadPhase.PerformClick()
        ' Choosing the phase plot needs the X axis, station and component set again before
        ' reading: Phase(1205) = 125 - 180 = -55.
        f.cboXAxis.SelectedIndex = 0
        f.cboStation.SelectedIndex = 2
        f.cboResp.SelectedIndex = 1
        Assert.Equal(Phase(Value(0, 1, 2, 5, 0)), Series(f, 0).Y(5), 3)
    End Sub

    <Fact>
    Public Sub RaoXAxis()
        Dim f As frmMain = StartPlotmo()
        f.cboHead.SelectedIndex = 2
        ' Heading index 2 is 60 degrees, so the cosine is 0.5; fU is the 5 kt speed times the
        ' factor the test uses, and the ship length is 100.
        Dim fU As Double = 5 * 0.5148072, fCos As Double = Math.Cos(60 * Math.PI / 180)
        Dim sTitles() As String = {"Wave Frequency", "Encounter Frequency", "Wave Length / Ship Length", "Non-Dimensional Wave Frequency"}
        For iAxis As Integer = 0 To 3
            f.cboXAxis.SelectedIndex = iAxis
            Assert.Equal(sTitles(iAxis), Axis(f, "X").Text)
            For l As Integer = 0 To NW - 1
                Dim w As Double = 0.2 + 0.1 * l
                ' The four X axes for each wave frequency w: w itself, w - w²·U·cos/g, 2πg/(L·w²)
                ' and w·√(L/g); at w = 0.2 the length ratio is about 61.617 / 4 ≈ 15.40.
                Dim fX() As Double = {w, w - w * w * fU * fCos / 9.80665, 2 * Math.PI * 9.80665 / (100 * w * w), w * Math.Sqrt(100 / 9.80665)}
                Assert.Equal(fX(iAxis), Series(f, 0).X(l), 3)
                ' Heading index 2 adds 0.02, so Y is l + 0.02 on every X axis.
                Assert.Equal(Value(0, 0, 0, l, 2), Series(f, 0).Y(l), 3)
            Next l
        Next iAxis
    End Sub

    <Fact>
    Public Sub Criteria()
        Dim f As frmMain = StartPlotmo()
        f.cboResp.SelectedIndex = 2
        f.cboSpeed.SelectedIndex = 1
        f.cboHead.SelectedIndex = 3
        Assert.Equal("Heave, 10 kt, 90 deg", Series(f, 0).Label)
        ' Heave at 10 kt and 90 degrees, frequency 6: 10000 + 200 + 6 + 0.03 = 10206.03.
        Assert.Equal(Value(1, 0, 2, 6, 3), Series(f, 0).Y(6), 3)
        f.mnuRMSMotionUni.PerformClick()
        f.cboResp.SelectedIndex = 3
        f.cboTimeBase.SelectedIndex = 1
        f.cboSeaState.SelectedIndex = 1
        Assert.Equal("Degrees/sec.", f.lblTimeBaseUnits.Text)
        ' The RMS block is indexed speed, sea state, response, time base, heading, so Y(4) is
        ' 11301.04.
        Assert.Equal(Value(1, 1, 3, 1, 4), Series(f, 0).Y(4), 3)
        ' Index 2 is Position 2, as index 0 is CG; in the data it is position 1.
        f.cboPosition.SelectedIndex = 2
        f.cboResp.SelectedIndex = 1
        Assert.Equal("Lateral", f.cboResp.Text)
        f.cboTimeBase.SelectedIndex = 2
        Assert.Equal("g", f.lblTimeBaseUnits.Text)
        ' Response 1 at time base 2 reads column 5 + 2 of the position block: 11107.04.
        Assert.Equal(Value(1, 1, 1, 5 + 2, 4), Series(f, 0).Y(4), 3)
    End Sub

    <Fact>
    Public Sub OverlayAndClear()
        Dim f As frmMain = StartPlotmo()
        ' With overlay on, each new heading adds a series, labelled by its heading alone.
        ClickOn(f.radAdd)
        f.cboHead.SelectedIndex = 1
        f.cboHead.SelectedIndex = 2
        Assert.Equal(3, SeriesCount(f))
        Assert.Equal({"0 deg", "30 deg", "60 deg"}, Enumerable.Range(0, 3).Select(Function(i) Series(f, i).Label))
        Assert.Equal(Value(0, 0, 0, 4, 2), Series(f, 2).Y(4), 3)
        ' Turning overlay off drops back to the single current series.
        f.radNew.Checked = True
        Assert.Equal(1, SeriesCount(f))
        ClickOn(f.radAdd)
        f.cboHead.SelectedIndex = 3
        Assert.Equal(2, SeriesCount(f))
        ' Clear leaves only one series.
        f.cmdClear.PerformClick()
        Assert.Equal(1, SeriesCount(f))
    End Sub

    <Fact>
    Public Sub RmsMotions()
        Dim f As frmMain = StartPlotmo()
        f.mnuRMSMotionUni.PerformClick()
        Assert.Equal({"CG", "Position 1", "Position 2"}, f.cboPosition.Items.Cast(Of String)())
        f.cboSeaState.SelectedIndex = 1
        Assert.Equal("Relative Heading", Axis(f, "X").Text)
        ' The heading curve has NSD + 1 points: a thirteenth point at 360 repeats heading 0.
        Assert.Equal(NSD + 1, Series(f, 0).PointData.Length)
        For j As Integer = 0 To NSD - 1
            Assert.Equal(30 * j, Series(f, 0).X(j))
            Assert.Equal(Value(0, 1, 0, 0, j), Series(f, 0).Y(j), 3)
        Next j
        Assert.Equal(360, Series(f, 0).X(NSD))
        Assert.Equal(Value(0, 1, 0, 0, 0), Series(f, 0).Y(NSD), 3)
        f.cboPosition.SelectedIndex = f.cboPosition.Items.IndexOf("Position 1")
        f.cboResp.SelectedIndex = 1
        Assert.StartsWith("RMS Motions @ Position 1", f.txtTitle2.Text)
        ' At Position 1, response 1 at time base 0 reads column 5: Value(0, 1, 0, 5, 7) = 1005.07.
        Assert.Equal(Value(0, 1, 0, 5, 7), Series(f, 0).Y(7), 3)
        ' In the short-crested file the title speaks of the CG, and at sea state 0 heading 7 reads
        ' 0.07.
        f = StartPlotmo(30)
        f.mnuRMSMotionShort.PerformClick()
        Assert.Equal("RMS Motions at the CG in Short-Crested Seas at 5 kt", f.txtTitle2.Text)
        Assert.Equal(Value(0, 0, 0, 0, 7), Series(f, 0).Y(7), 3)
    End Sub

    <Fact>
    Public Sub RmsLoads()
        Dim f As frmMain = StartPlotmo()
        f.mnuRMSLoadUni.PerformClick()
        Assert.Equal({"Station 1", "Station 3", "Station 5", "Station 7", "Station 9"}, f.cboPosition.Items.Cast(Of String)())
        f.cboPosition.SelectedIndex = 2
        f.cboResp.SelectedIndex = 4
        Assert.Equal("Torsional Moment  (kN-M)", Axis(f, "Y").Text)
        For j As Integer = 0 To NSD - 1
            ' RMS loads are indexed speed, sea state, station, response, heading and shown divided
            ' by 1000: (204 + j/100) / 1000.
            Assert.Equal(Value(0, 0, 2, 4, j) / 1000, Series(f, 0).Y(j), 4)
        Next j
        f.cboHead.SelectedIndex = 3
        ' X-axis choice 1 here plots across the load stations at the chosen heading, index 3.
        f.cboXAxis.SelectedIndex = 1
        Assert.Equal("Station", Axis(f, "X").Text)
        For k As Integer = 0 To NSTLOAD - 1
            Assert.Equal(2 * k + 1, Series(f, 0).X(k))
            Assert.Equal(Value(0, 0, k, 4, 3) / 1000, Series(f, 0).Y(k), 4)
        Next k
    End Sub

    <Fact>
    Public Sub Polar()
        Dim f As frmMain = StartPlotmo()
        f.mnuPolarMotionUni.PerformClick()
        ' The polar plot uses the radar chart and starts with one series for each speed.
        Assert.Equal(C1.Win.C1Chart.Chart2DTypeEnum.Radar, f.C1Chart1.ChartGroups(0).ChartType)
        Assert.Equal(NSP, SeriesCount(f))
        For i As Integer = 0 To NSP - 1
            Assert.Equal(5 * (i + 1) & " kt", Series(f, i).Label)
            Assert.Equal(Value(i, 0, 0, 0, 6), Series(f, i).Y(6), 3)
        Next i
        ' Picking a speed narrows the plot to that one series.
        f.cboSpeed.SelectedIndex = 1
        Assert.Equal(1, SeriesCount(f))
        Assert.Equal(Value(1, 0, 0, 0, 6), Series(f, 0).Y(6), 3)
        ClickOn(f.radAdd)
        f.cboSpeed.SelectedIndex = 2
        Assert.Equal({"10 kt", "15 kt"}, Enumerable.Range(0, 2).Select(Function(i) Series(f, i).Label))
        Assert.Equal(Value(2, 0, 0, 0, 6), Series(f, 1).Y(6), 3)
        ' Changing to the load polar plot brings back one series for each speed, even with overlay
        ' on; series 2 at station index 1 is 20100.06 / 1000.
        f.mnuPolarLoadUni.PerformClick()
        f.cboPosition.SelectedIndex = 1
        Assert.Equal(NSP, SeriesCount(f))
        Assert.Equal(Value(2, 0, 1, 0, 6) / 1000, Series(f, 2).Y(6), 4)
    End Sub

    <Fact>
    Public Sub StaticLoads()
        Dim f As frmMain = StartPlotmo()
        f.mnuStatic.PerformClick()
        Assert.Equal("Still Water Loads, Shear and Bending Moment", f.txtTitle2.Text)
        Assert.Equal(5, SeriesCount(f))
        Assert.Equal("Weight (tonnes)", Series(f, 0).Label)
        ' Series 0 is weight, 100 + 10i, so station 3 gives 130.
        Assert.Equal(100 + 10 * 3, Series(f, 0).Y(3))
        Assert.Equal("Buoyancy-Weight (tonnes)", Series(f, 4).Label)
        ' Buoyancy less weight at station 3 is 150 - 130 = 20.
        Assert.Equal(20, Series(f, 4).Y(3))
        Assert.Equal("Shear / 1.00E+02 (N)", Series(f, 2).Label)
        Assert.Equal("Bending / 1.00E+04 (N-m)", Series(f, 3).Label)
        ' The shear series is divided by the 1.00E+02 shown in its label: -2000 / 100 = -20.
        Assert.Equal(1000 * (3 - 5) / 100, Series(f, 2).Y(3))
        ' With closing flag 0 the static plot reverses the X axis instead of the data.
        Assert.True(Axis(f, "X").Reversed)
    End Sub

    <Fact>
    Public Sub Print()
        Dim f As frmMain = StartPlotmo()
        Dim sDrawn As String = Nothing
        ' The header is captured as it is drawn, because it is cleared again once printing is
        ' done.
        AddHandler f.C1Chart1.Paint, Sub() sDrawn = f.C1Chart1.Header.Text
        ' The old print file is deleted first, so its existence afterwards proves this print wrote
        ' it.
        IO.File.Delete(C1.Win.C1Chart.C1Chart.PrintFile)
        f.cmdPrint.PerformClick()
        Assert.True(IO.File.Exists(C1.Win.C1Chart.C1Chart.PrintFile))
        ' While printing, the header holds both title lines joined by CR LF.
        Assert.Equal(f.txtTitle1.Text & vbCrLf & f.txtTitle2.Text, sDrawn)
        Assert.Equal("", f.C1Chart1.Header.Text)
    End Sub

    <Fact>
    Public Sub Copy()
        Dim f As frmMain = StartPlotmo()
        ' The clipboard is emptied first, so ContainsImage proves the copy put the image there.
        Clipboard.Clear()
        f.mnuFileCopy.PerformClick()
        Assert.True(Clipboard.ContainsImage())
        Assert.Equal("", f.C1Chart1.Header.Text)
    End Sub

End Class
