''' <summary>
''' The rules the jobs rest on, by module.
''' </summary>
Public Class FileIOTests

    Private Shared Function ReadStandIn(Optional ByVal sSpectrum As String = "JONSWAP", Optional ByVal sOutSys As String = "METRIC", _
                                        Optional ByVal fFlag As Single = 0) As Integer
        Dim sFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "PlotmoRule.bin")
        WriteFile(sFile, 0, sSpectrum, sOutSys, fFlag)
        Return modFileIO.Read7File(sFile)
    End Function

    <Fact>
    Public Sub ReadsEveryBlockInTheFileLayout()
        ' A good read returns 1, and each count read matches the count that was written.
        Assert.Equal(1, ReadStandIn())
        Assert.Equal({NSTA, NSTLOAD, NPOS, NSP, NSD, NSEA, NW}, {giNsta, giNstLoad, giNpos, giNsp, giNsd, giNsea, giNw})
        ' JONSWAP reads as spectrum code 3; REGULAR reads as 0.
        Assert.Equal(3L, glIspec)
        Assert.Equal(CLng(SIUNITS), glIout)
        ' The last heading is 30 × 11 = 330 and the last load station is 2 × 4 + 1 = 9.
        Assert.Equal(330, gfPsdir(NSD - 1))
        Assert.Equal(9, gfXstLoad(NSTLOAD - 1))
        ' Still-water bending at station 9 is 10000 × 9 × (10 - 9) = 90000.
        Assert.Equal(10000 * 9 * 1, gfStillBend(9))
        ' The arrays are indexed differently from the order of writing: gfRaoAmp is speed,
        ' heading, response, frequency, so this is Value(2, 0, 7, 9, 11) = 20709.11, the last
        ' value of the last speed.
        Assert.Equal(Value(2, 0, 7, 9, 11), gfRaoAmp(2, 11, 7, 9))
        ' Load RAOs are indexed speed, heading, component, station, frequency.
        Assert.Equal(Phase(Value(2, 4, 4, 9, 11)), gfRaoLoadPhs(2, 11, 4, 4, 9))
        ' gfRms is speed, sea state, time base, response, heading, so time base 2 of response 7 is
        ' Value(2, 1, 7, 2, 11).
        Assert.Equal(Value(2, 1, 7, 2, 11), gfRms(2, 1, 2, 7, 11))
        ' gfRmsx puts the column (20, the last of 21) before the position.
        Assert.Equal(Value(2, 1, 1, 20, 11), gfRmsx(2, 1, 20, 1, 11))
        ' gfRmsLoad puts the response (9, the last of 10) before the station.
        Assert.Equal(Value(2, 1, 4, 9, 11), gfRmsLoad(2, 1, 9, 4, 11))
        Assert.True(gbFP0)
    End Sub

    <Fact>
    Public Sub RegularFileHasNoSeaStateBlocksAndClosingFlagReversesStations()
        ' Even though the regular file has no sea-state blocks, the last load-RAO value still
        ' reads right, and flag 1 clears gbFP0.
        Assert.Equal(1, ReadStandIn("REGULAR", "BRITISH", 1))
        Assert.Equal(0L, glIspec)
        Assert.Equal(CLng(BRITISH), glIout)
        Assert.Equal(Value(2, 4, 4, 9, 11), gfRaoLoadAmp(2, 11, 4, 4, 9))
        Assert.False(gbFP0)
    End Sub

End Class

Public Class FormControlsTests

    <Fact>
    Public Sub MenusFollowSpreadingAngleSpectrumAndLoadStations()
        ' With angle 0 only the unidirectional menus are on; with angle 30 only the short-crested
        ' ones.
        Dim f As frmMain = StartPlotmo()
        Assert.True(f.mnuRMSMotionUni.Enabled And f.mnuPolarLoadUni.Enabled And f.mnuRAOLoadMag.Enabled)
        Assert.False(f.mnuRMSMotionShort.Enabled Or f.mnuPolarMotionShort.Enabled)
        f = StartPlotmo(30)
        Assert.True(f.mnuRMSMotionShort.Enabled And f.mnuPolarLoadShort.Enabled)
        Assert.False(f.mnuRMSMotionUni.Enabled Or f.mnuRMSLoadUni.Enabled Or f.mnuPolarMotionUni.Enabled)
        ' A regular-wave file turns off the RMS menus but leaves the polar ones on; a TENPARAMETER
        ' spectrum renames the polar menus to directional seas.
        f = StartPlotmo(0, "REGULAR")
        Assert.False(f.mnuRMSMotionUni.Enabled Or f.mnuRMSLoadUni.Enabled)
        Assert.True(f.mnuPolarMotionUni.Enabled)
        Assert.Equal("Loads at Positions - Unidirectional Seas", f.mnuRMSLoadUni.Text)
        f = StartPlotmo(0, "TENPARAMETER")
        Assert.Equal({"Motions at Positions - Directional Seas", "Loads at Positions - Directional Seas"}, {f.mnuPolarMotionUni.Text, f.mnuPolarLoadUni.Text})
        ' With no load stations, every load menu goes off and the motion menus stay on.
        giNstLoad = 0
        modSettingFormControls.SetMenuSelections()
        Assert.False(f.mnuRAOLoadMag.Enabled Or f.mnuRAOLoadPhase.Enabled Or f.mnuPolarLoadUni.Enabled)
        Assert.True(f.mnuRAOMotionMag.Enabled)
    End Sub

    <Fact>
    Public Sub UnitLabelsFollowResponseTimeBaseAndSystem()
        ' In British units, response 0 at time base 0 is in feet, time base 3 gives g/sec and
        ' response 4 at time base 2 gives Degrees/sec^2, and the Y label keeps its trailing space.
        Dim f As frmMain = StartPlotmo(0, "JONSWAP", "BRITISH")
        f.mnuRMSMotionUni.PerformClick()
        Assert.Equal("Feet", f.lblTimeBaseUnits.Text)
        f.cboTimeBase.SelectedIndex = 3
        Assert.Equal("g/sec", f.lblTimeBaseUnits.Text)
        f.cboResp.SelectedIndex = 4
        f.cboTimeBase.SelectedIndex = 2
        Assert.Equal("Degrees/sec^2", f.lblTimeBaseUnits.Text)
        Assert.Equal("Pitch Acceleration (Degrees/sec^2) ", Axis(f, "Y").Text)
    End Sub

End Class

Public Class RmsDataTests

    ''' <summary>
    ''' Responses 0-2 add the time base to their column, 3 takes time bases 0 and 1 only, 4-7 start
    ''' at time base 2, and 8 on take none.
    ''' </summary>
    <Fact>
    Public Sub PositionResponsesMapToTheirRmsColumns()
        Dim f As frmMain = StartPlotmo()
        f.mnuRMSMotionUni.PerformClick()
        f.cboPosition.SelectedIndex = 1
        ' Each row holds the response, the time base asked for, the expected column and the time
        ' base left selected: response 3 refuses time base 2 and falls back to 0; response 5 moves
        ' from 0 up to 2, column 11; response 8 keeps time base 1 and reads column 8.
        Dim iCases(,) As Integer = {{3, 2, 3, 0}, {4, 3, 9 + 1, 3}, {5, 0, 11, 2}, {8, 1, 8, 1}}
        For i As Integer = 0 To iCases.GetUpperBound(0)
            f.cboResp.SelectedIndex = iCases(i, 0)
            f.cboTimeBase.SelectedIndex = iCases(i, 1)
            ' Position index 1 is data position 0 and heading 5 adds 0.05, so Y is the column +
            ' 0.05.
            Assert.Equal(Value(0, 0, 0, iCases(i, 2), 5), Series(f, 0).Y(5), 3)
            Assert.Equal(iCases(i, 3), f.cboTimeBase.SelectedIndex)
        Next i
    End Sub

End Class

Public Class StaticDataTests

    <Fact>
    Public Sub ClosingFlagReversesStationOrderNotTheAxis()
        ' Closing flag 1 leaves the axis unreversed and flips the data instead: weight at point 0
        ' is that of station 10, 200.
        Dim f As frmMain = StartPlotmo(0, "JONSWAP", "METRIC", 1)
        f.mnuStatic.PerformClick()
        Assert.False(Axis(f, "X").Reversed)
        For i As Integer = 0 To NSTA - 1
            Assert.Equal(100 + 10 * (NSTA - 1 - i), Series(f, 0).Y(i))
        Next i
    End Sub

End Class

Public Class MathStringTests

    <Fact>
    Public Sub AxisSpacingRoundsToTheRange()
        Dim d As Double, i As Integer
        ' Xrange gives spacing 2 for 37, 2.5 for 60 and 0.1 for 1.5; PolarRange gives 10 for 37
        ' and 0.25 for 1.2.
        modVariousMathStringFunctions.Xrange(37, d, i)
        Assert.Equal({2.0, 0}, {d, i})
        modVariousMathStringFunctions.Xrange(60, d, i)
        Assert.Equal({2.5, 0}, {d, i})
        modVariousMathStringFunctions.Xrange(1.5, d, i)
        Assert.Equal(0.1, d, 6)
        modVariousMathStringFunctions.PolarRange(37, d, i)
        Assert.Equal(10.0, d)
        modVariousMathStringFunctions.PolarRange(1.2, d, i)
        Assert.Equal(0.25, d, 6)
    End Sub

    <Fact>
    Public Sub SetAxisRoundsTheMaximumUpPastTheData()
        Dim f As frmMain = StartPlotmo()
        ' Data from 0 to 7 gets unit 4 and maximum 8; a maximum of 8 itself is pushed on to 12.
        modSettingChartComponents.SetAxis("Y", 0, 7, NW, f.C1Chart1)
        Assert.Equal(4.0, Axis(f, "Y").UnitMajor)
        Assert.Equal(8.0, Axis(f, "Y").Max)
        modSettingChartComponents.SetAxis("Y", 0, 8, NW, f.C1Chart1)
        Assert.Equal(12.0, Axis(f, "Y").Max)
    End Sub

    <Fact>
    Public Sub LengthRatioTakesTheShipLengthInFeetForBritish()
        StartPlotmo(0, "JONSWAP", "BRITISH")
        ' At w = 0.5, w² × 100 × 3.28083 = 25 × 3.28083, so in British units the ship length is
        ' taken as 100 × 3.28083 while g stays 9.80665; the ratio is about 0.751.
        Assert.Equal(2 * Math.PI * 9.80665 / (25 * 3.28083), modVariousMathStringFunctions.LenRatioFun(0.5), 3)
    End Sub

    <Fact>
    Public Sub MaxRangeStaticFindsThePowerOfTen()
        ' giNsta is set to match the three values passed, and the results depend on both the
        ' values and the second argument.
        giNsta = 3
        Assert.Equal(100.0, modVariousMathStringFunctions.MaxRangeStatic({10, -2500, 7}, 30))
        Assert.Equal(1.0, modVariousMathStringFunctions.MaxRangeStatic({10, -25, 7}, 30))
        Assert.Equal(100.0, modVariousMathStringFunctions.MaxRangeStatic({10, -25, 7}, 0))
    End Sub

    <Fact>
    Public Sub LoadLabelAddsUnits()
        ' glIout is set directly, so the unit suffix follows the system: kN-M/Sec for SI, 1000lb
        ' for British.
        glIout = SIUNITS
        Assert.Equal("Bending Vel (kN-M/Sec)", modVariousMathStringFunctions.sLoadLabel("Bending Vel"))
        glIout = BRITISH
        Assert.Equal("Vertical Shear (1000lb)", modVariousMathStringFunctions.sLoadLabel("Vertical Shear"))
    End Sub

End Class
