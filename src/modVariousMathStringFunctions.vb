Module modVariousMathStringFunctions

    ''' <summary>
    ''' These sentinels let the first Range_fV call replace both values.
    ''' </summary>
    Public Sub ResetYminmax()
        gfYMax = -3.0E+38
        gfYMin = 3.0E+38
    End Sub

    ''' <summary>
    ''' With glIout = BRITISH, metres are converted to feet. Otherwise the value is returned unchanged.
    ''' </summary>
    Function MetricDistance(ByVal value As Single) As Single
        If glIout = BRITISH Then
            MetricDistance = CSng(value * FtoM)
        Else
            MetricDistance = value
        End If
    End Function
    Public Sub Range_fV(ByVal fVal As Single, ByRef fVmin As Single, ByRef fVmax As Single)
        If fVal < fVmin Then fVmin = fVal
        If fVal > fVmax Then fVmax = fVal
    End Sub
    Public Function LenRatioFun(ByVal w As Double) As Double
        LenRatioFun = 2 * PI * GEE / (MetricDistance(gfShipL) * w * w)
    End Function
    ''' <summary>
    ''' Encounter frequency is w - w^2 U cos(heading) / g. Example: w = 0.5 at 10 knots and heading
    ''' 0 gives 0.369. At zero speed the heading is never read.
    ''' </summary>
    Public Function WeFun(ByVal fVal As Single) As Single
        Dim fSpeed As Single, fHead As Single, fTerm As Single
        fSpeed = CSng(frmMain.cboSpeed.SelectedItem.ToString)
        If fSpeed = 0 Then
            WeFun = fVal
            Exit Function
        End If
        fSpeed = CSng(fSpeed * 0.5148072)           'Knots to Meter/Sec
        fHead = CSng(frmMain.cboHead.SelectedItem.ToString)
        fHead = CSng(Math.Cos(DtoRad * fHead))
        fTerm = CSng(fHead * fSpeed * fVal * fVal / GEE)
        WeFun = fVal - fTerm
    End Function
    ''' <summary>
    ''' The last true test wins. Example: 37 gives spacing 2 with 0 decimals, and 3.7 gives spacing
    ''' 0.2 with 1 decimal.
    ''' </summary>
    Public Sub Xrange(ByVal dRange As Double, ByRef d1 As Double, ByRef iSigDig As Integer)
        Dim i As Integer, dTmp As Double
        i = -5
        Do Until dRange < 10 ^ i
            i = i + 1
        Loop
        i = i - 1
        dTmp = dRange / 10 ^ i
        If dTmp >= 5 Then d1 = 0.25 * 10 ^ i
        If dTmp < 5 Then d1 = 0.2 * 10 ^ i
        If dTmp < 2.2 Then d1 = 0.1 * 10 ^ i
        iSigDig = (i - 1) * -1
    End Sub

    ''' <summary>
    ''' Example: 37 gives a spacing of 10.
    ''' </summary>
    Public Sub PolarRange(ByVal dRange As Double, ByRef d1 As Double, ByRef iSigDig As Integer)
        Dim i As Integer, dTmp As Double
        i = -5
        Do Until dRange < 10 ^ i
            i = i + 1
        Loop
        i = i - 1
        dTmp = dRange / 10 ^ i
        If dTmp >= 6 Then d1 = 2 * 10 ^ i
        If dTmp < 6 Then d1 = 1 * 10 ^ i
        If dTmp < 3 Then d1 = 0.5 * 10 ^ i
        If dTmp < 1.5 Then d1 = 0.25 * 10 ^ i
        iSigDig = (i - 1) * -1
    End Sub
    ''' <summary>
    ''' "Bending Vel" with glIout = SIUNITS gives "Bending Vel (kN-M/Sec)". Any other glIout adds
    ''' only the closing part.
    ''' </summary>
    Function sLoadLabel(ByVal sTitle As String) As String
        'Adds units to the string where needed
        Dim sUnits As String
        sUnits = ""
        If InStr(1, sTitle, "Tor") > 0 Or InStr(1, sTitle, "Bend") > 0 Then
            If glIout = BRITISH Then sUnits = " (1000lb-ft"
            If glIout = SIUNITS Then sUnits = " (kN-M"
        Else
            If glIout = BRITISH Then sUnits = " (1000lb"
            If glIout = SIUNITS Then sUnits = " (kN"
        End If
        If InStr(1, sTitle, "Vel") > 0 Then
            sUnits = sUnits & "/Sec)"
        Else
            sUnits = sUnits & ")"
        End If
        sLoadLabel = sTitle & sUnits
    End Function

    ''' <summary>
    ''' Returns the smallest power of ten that brings the peak magnitude of the first giNsta entries
    ''' to at most dMax, or 1 if it already fits. Example: peak 2500 and dMax 30 give 100. A zero
    ''' dMax is treated as 1 so the search can end.
    ''' </summary>
    Function MaxRangeStatic(ByVal fVar() As Single, ByVal dMax As Double) As Double
        'This is used when exporting data
        'Adjusts Yminor axis by shifting decimal point and rounding up or down
        If dMax = 0 Then dMax = 1
        Dim i As Integer
        Dim fTmp As Single = -5.0E+30        'Note also that C1chart cannot take extreme values
        'Loop thru all points to get the max or min
        For i = 0 To giNsta - 1
            If Math.Abs(fVar(i)) > fTmp Then fTmp = Math.Abs(fVar(i))
        Next i
        i = 0
        If fTmp > dMax Then
            Do
                i = i + 1
            Loop While dMax < fTmp / 10 ^ i
        ElseIf fTmp > dMax Then
            Do
                i = i - 1
            Loop While dMax < fTmp / 10 ^ i
        End If
        MaxRangeStatic = 10 ^ i
    End Function
    Function RangeStatic(ByVal fVar() As Single, ByRef chrtMainChart As C1.Win.C1Chart.C1Chart) As Double
        'NOTE This function was used to generate the yminor axis
        ' when data was exported. Based on the existing yorg axis
        Dim dRangeMax As Double
        dRangeMax = Math.Abs(chrtMainChart.ChartArea.Axes("Y").Max)
        RangeStatic = MaxRangeStatic(fVar, dRangeMax)
    End Function

End Module
