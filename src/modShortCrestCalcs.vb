Module modShortCrestCalcs

    ''' <summary>
    ''' Only the 360-degree layout is handled. When the last heading is 180 or less, a message is
    ''' shown and gfShortCrest is left unchanged.
    ''' </summary>
    Public Sub CalcShort(ByVal iSpeed As Integer, ByVal iSea As Integer, _
                ByVal k As Integer, ByVal j As Integer, ByVal iCG As Boolean)
        'This subroutine calculates short crested responses
        'It expects results ordered like LCBG with 360 degree coverage
        If gfPsdir(giNsd - 1) > 180 Then
            CalcShort360(iSpeed, iSea, k, j, iCG)
        Else
            MsgBox("Max Direction Not > 180 in PlotmoPC")
        End If
    End Sub

    Public Sub CalcShort360(ByVal iSpeed As Integer, ByVal iSea As Integer, _
                ByVal k As Integer, ByVal j As Integer, ByVal iCG As Boolean)
        'This subroutine calculates short crested responses
        Dim fXXin(73) As Single, fDirRes As Single, fDirInc As Single
        Dim fSta(73) As Single, fSpreadWt(73) As Single
        Dim fWrk(73) As Single, fYY(43) As Single, fXX(73) As Single
        Dim fYYx(43) As Single
        Dim iPsdirIndex(43) As Integer
        Dim j1 As Integer, j2 As Integer
        Dim iNdOut As Integer, iNdIn As Integer, iRows As Integer
        Dim fPositionSpread As Single
        iNdOut = 73
        fDirInc = 360 / (iNdOut - 1)
        For j1 = 0 To iNdOut - 1
            fXXin(j1) = j1 * fDirInc
        Next j1

        ' CSng throws when the spread box is empty or not numeric.
        fPositionSpread = CSng(frmMain.txtSpread.Text)
        ' fDirRes is the 5 degree step as a fraction of the spread. For a spread of 18, fDirRes =
        ' 0.2778 and iNdIn = Int(7.20 - 1) = 6. fSta, fXX and fWrk hold 74 entries, so iNdIn must
        ' stay at or below 74.
        fDirRes = fDirInc / fPositionSpread
        iNdIn = CInt(Int(2.001 / fDirRes - 1))
        For j1 = 1 To iNdIn
            fSta(j1 - 1) = fDirRes * Math.Cos(HPI * (j1 * fDirRes - 1)) ^ 2
        Next j1

        ' One wrapped knot goes below 0 and two go above 360, so the spline covers every angle the
        ' spread loop asks for. fYY has 44 slots, so giNsd must stay at or below 41.
        iRows = giNsd + 3
        ' With headings 0, 30, ..., 330, fYY becomes -30, 0, ..., 330, 360, 390. iPsdirIndex
        ' points each knot back to the heading whose response it takes. Headings in descending order
        ' take the Else branch, which reads them from the last to the first.
        If gfPsdir(0) < gfPsdir(giNsd - 1) Then
            fYY(0) = gfPsdir(giNsd - 1) - 360
            iPsdirIndex(0) = giNsd - 1
            For j1 = 1 To giNsd
                fYY(j1) = gfPsdir(j1 - 1)
                iPsdirIndex(j1) = j1 - 1
            Next j1
            fYY(giNsd + 1) = 360 + gfPsdir(0)
            fYY(iRows - 1) = 360 + gfPsdir(1)
            iPsdirIndex(giNsd + 1) = 0
            iPsdirIndex(iRows - 1) = 1
        Else
            fYY(0) = gfPsdir(0) - 360
            iPsdirIndex(0) = 0
            For j1 = 1 To giNsd
                fYY(j1) = gfPsdir(giNsd - j1)
                iPsdirIndex(j1) = giNsd - j1
            Next j1
            fYY(giNsd + 1) = 360 + gfPsdir(giNsd - 1)
            fYY(iRows - 1) = 360 + gfPsdir(giNsd - 2)
            iPsdirIndex(giNsd + 1) = giNsd - 1
            iPsdirIndex(iRows - 1) = giNsd - 2
        End If


        If iCG = True Then                             'This variable controls which output is being used
            For j1 = 0 To iRows - 1
                fYYx(j1) = gfRms(iSpeed, iSea, k, j, iPsdirIndex(j1))
            Next j1
        Else
            For j1 = 0 To iRows - 1
                fYYx(j1) = gfRmsx(iSpeed, iSea, k, j, iPsdirIndex(j1))
            Next j1
        End If

        ' This call only builds coefficients, which are kept in iSpline's static arrays. The loop
        ' below relies on them, so nothing may reinitialise iSpline before it ends.
        iSpline(0, iRows, fYY, fYYx, 0, fXXin, fWrk)            'Initialize the Spline or take first and last derivatives

        For j1 = 0 To iNdOut - 1        'Loop on Output directions
            For j2 = 0 To iNdIn - 1     'Loop on Input Spread Directions
                ' Example: j1 = 72, j2 = 5 and spread 18 give 372, which wraps to 12. Any value
                ' outside fYY's range stops iSpline with a message and leaves fWrk partly filled.
                fXX(j2) = Math.Abs(((j1 + j2) + 1.0) * fDirInc - fPositionSpread)
                If fXX(j2) > 360 Then fXX(j2) = fXX(j2) - 360
            Next j2
            iSpline(1, iRows, fYY, fYYx, iNdIn, fXX, fWrk)
            fSpreadWt(j1) = 0
            ' Squares are weighted and the root is taken after, which gives an RMS over the
            ' spread.
            For j2 = 0 To iNdIn - 1
                fSpreadWt(j1) = fSpreadWt(j1) + fSta(j2) * fWrk(j2) * fWrk(j2)
            Next j2
            fSpreadWt(j1) = CSng(Math.Sqrt(fSpreadWt(j1)))
        Next j1

        ' This call replaces the heading-knot coefficients, so it must come after the loop.
        ' gfPsdir must lie within 0..360.
        iSpline(0, iNdOut, fXXin, fSpreadWt, giNsd, gfPsdir, fWrk)

        For j1 = 0 To giNsd - 1
            gfShortCrest(j1) = fWrk(j1)
        Next j1

    End Sub


    ''' <summary>
    ''' Coefficients persist in static arrays. Operation 1 uses the last set stored by operation 0.
    ''' fXx must be strictly increasing, and iNel must stay at or below 75. Returns 1 for iNel
    ''' outside 3..99, 3 after setup only, 2 on an out-of-range output X, and 0 on success.
    ''' </summary>
    Function iSpline(ByVal iOp As Integer, ByVal iNel As Integer, ByVal fXx() As Single, _
                     ByVal fYy() As Single, ByVal iNi As Integer, ByVal fXin() As Single, _
                     ByVal fYout() As Single) As Integer

        'This function performs spline interpolations
        'iOp indicates the operation type
        '           = 0 = Initialize Spline or take first and last derivative
        '           = 1 = Spline Interpolation
        'iNel - Number of Input X and Y Values
        'fXX - Input X Values
        'fYY - Input Y Values
        'iNi - Number of Output X and Y Values
        'fXin - Output X Values
        'fYout - Output Y Values
        'iSpline=0 if no errors
        Dim j As Integer
        Dim fFact As Single
        Static fWrkA(74) As Single, fWrkB(74) As Single, fWrkC(74) As Single
        Dim fSlopeCal As Single, iJkSav As Integer
        Dim bLoop As Boolean
        iSpline = 1
        If (iNel < 3) Or (iNel > 99) Then Exit Function

        'Functional Operations are Performed Starting Here
        If iOp = 0 Then
            fSlopeCal = 0
            'The First Loop Initializes the Spline --  Calculations Required, Depends Only on Input Values
            For j = 0 To iNel - 2
                fWrkC(j) = fXx(j + 1) - fXx(j)
                fFact = (fYy(j + 1) - fYy(j)) / fWrkC(j)
                fWrkB(j) = 3 * (fFact - fSlopeCal)
                fSlopeCal = fFact
            Next j
            ' Zero end terms give a natural spline, with zero second derivative at both end knots.
            fWrkB(0) = 0
            fWrkB(iNel - 1) = 0
            fSlopeCal = 0
            fFact = 0
            For j = 1 To iNel - 2
                fWrkB(j) = fWrkB(j) + fSlopeCal * fWrkB(j - 1)
                ' The diagonal is stored negated, and the elimination and back-substitution signs
                ' match it, so change all three together.
                fWrkA(j) = 2 * (fXx(j - 1) - fXx(j + 1)) - fSlopeCal * fFact
                fFact = fWrkC(j)
                fSlopeCal = fFact / fWrkA(j)
            Next j
            j = iNel - 2
            Do
                fWrkB(j) = (fWrkC(j) * fWrkB(j + 1) - fWrkB(j)) / fWrkA(j)
                j = j - 1
            Loop Until j < 1
            For j = 0 To iNel - 2
                ' fWrkA becomes the linear term and fWrkC the cubic term. fWrkB keeps the
                ' quadratic term.
                fWrkA(j) = (fYy(j + 1) - fYy(j)) / fWrkC(j) - (2 * fWrkB(j) + fWrkB(j + 1)) * fWrkC(j) / 3
                fWrkC(j) = (fWrkB(j + 1) - fWrkB(j)) / (3 * fWrkC(j))
            Next j
            fWrkA(iNel - 1) = 0
            fWrkC(iNel - 1) = 0
            iSpline = 3
        End If

        'The Next Case Performs Calculations Based on the Input Value
        'If the Spline was Initialized it Performs the Interpolation
        If iNi > 0 Then
            iSpline = 2
            iJkSav = 0
            For j = 0 To iNi - 1
                'The First Thing Done is to See if the Interpolation Point Needs to Move
                If (fXin(j) > fXx(iNel - 1)) Or (fXin(j) < fXx(0)) Then
                    MsgBox("Spline Error - Output X is outside range of input X values")
                    Exit Function
                End If
                Do
                    bLoop = False
                    If fXin(j) < fXx(iJkSav) Then
                        iJkSav = iJkSav - 1
                        bLoop = True
                    ElseIf fXin(j) > fXx(iJkSav + 1) Then
                        iJkSav = iJkSav + 1
                        bLoop = True
                    End If
                Loop Until bLoop = False
                fSlopeCal = fXin(j) - fXx(iJkSav)
                fYout(j) = ((fWrkC(iJkSav) * fSlopeCal + fWrkB(iJkSav)) * fSlopeCal + fWrkA(iJkSav)) * fSlopeCal + fYy(iJkSav)
            Next j
            iSpline = 0
        End If

    End Function

End Module
