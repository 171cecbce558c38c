' Loads a ShipMo6 or ShipMo7 binary results file into the shared scalars and arrays of modGlobals,
' then sets gbDataLoaded for plotting. Each reader reads a header whose counts size the result
' arrays with ReDim, then calls the Read* helpers block by block in on-disk order. The helpers
' read from the module-level iFnum, so they only work while a reader has the file open; bShip7,
' set before any block, picks ReadRAO's loop order.
Option Strict Off
Option Explicit On
Module modFileIO

    Private iFnum As Integer
    Private bShip7 As Boolean

    Function Read6File(ByVal sFname As _
                       String) As Integer
        Dim j As Integer
        Dim k As Integer

        '----------------------------------------------------------
        ' Opens ShipMo6 files
        '----------------------------------------------------------
On Error GoTo Read6Error
        ' The text-mode pass fills sTitle with the first 100 characters before the file is
        ' reopened in binary mode and sTitle is read again.
        iFnum = FreeFile()
        FileOpen(iFnum, sFname, OpenMode.Input)
        sTitle = InputString(iFnum, 100)
        FileClose(iFnum)

        bShip7 = False
        iFnum = FreeFile()
        FileOpen(iFnum, sFname, OpenMode.Binary, OpenAccess.Read)
        FileGet(iFnum, sTitle, , False)
        FileGet(iFnum, giNsp)
        FileGet(iFnum, gfUkmin)
        FileGet(iFnum, gfDuk)
        FileGet(iFnum, giNsea)
        ' Ten sea entries and ten values per station array are always read, whatever giNsea and
        ' giNpos hold.
        For j = 0 To 9
            FileGet(iFnum, glIsea(j))
        Next j
        FileGet(iFnum, giNsd)
        FileGet(iFnum, gfAngle)
        FileGet(iFnum, glIspec)
        FileGet(iFnum, giNw)
        FileGet(iFnum, gfWmin)
        FileGet(iFnum, gfDw)
        FileGet(iFnum, glIout)
        FileGet(iFnum, giNpos)

        Read_fArray(gfXst, 10)
        Read_fArray(gfYpos, 10)
        Read_fArray(gfZpos, 10)
        Read_fArray(gfDrst, 10)
        Read_fArray(gfForm, 10)
        Read_fArray(gfFreeb, 10)
        Read_fArray(gfSlff, 10)

        FileGet(iFnum, gfSlamex)
        FileGet(iFnum, gfThr)

        ' Switch these around so can do xaxis station in LOADS not doing  

        ReDim gfRaoAmp(giNsp, giNsd, 8, 40)
        ReDim gfRaoPhs(giNsp, giNsd, 8, 40)
        ReDim gfRms(giNsp, giNsea, 3, 8, 36)
        ReDim gfRmsx(giNsp, giNsea, 22, 10, 36)

        ' Per speed the file holds one RAO block, then an RMS and an RMSx block for each sea
        ' state. With giNsd = 3 the RAO block is 3 × 7 × 39 = 819 amplitude/phase pairs, each RMS
        ' block 2 × 7 × 35 = 490 values and each RMSx block 21 × 9 × 35 = 6615.
        For j = 0 To giNsp - 1
            ReadRAO(j, giNsd - 1, 6, 38)
            For k = 0 To giNsea - 1
                ReadRMS(j, k, 1, 6, 34)
                ReadRMSx(j, k, 20, 8, 34)
            Next k
        Next j

        FileClose(iFnum)
        giDataSource = SHIPMO6
        Read6File = 1
        gbDataLoaded = True
        Exit Function

' A failure returns 0 and leaves gbDataLoaded as it was, but globals read before the failure keep
' their new values.
Read6Error:
        Read6File = 0
On Error GoTo 0
        FileClose(iFnum)
        Exit Function
    End Function

    Function Read7File(ByVal sFname As _
                       String) As Integer
        Dim j As Integer
        Dim k As Integer
        Dim s1 As String
        Dim s2 As String
        Dim s3 As String
        ' For the moment just loads the data : no other checking
        '----------------------------------------------------------
        ' Opens ShipMo7 files
        '----------------------------------------------------------
        Try

            iFnum = FreeFile()
            FileOpen(iFnum, sFname, OpenMode.Input)
            sTitle = InputString(iFnum, 100)
            FileClose(iFnum)

            bShip7 = True
            iFnum = FreeFile()
            FileOpen(iFnum, sFname, OpenMode.Binary, OpenAccess.Read)
            gsPgmID = InputString(iFnum, 20)
            sTitle = InputString(iFnum, 100)
            gsOutSys = InputString(iFnum, 20)
            ' Names are padded to 20 characters and compared exactly; an unmatched name leaves
            ' glIout at its previous value.
            If gsOutSys = "BRITISH             " Then glIout = BRITISH
            If gsOutSys = "METRIC              " Then glIout = SIUNITS

            s1 = InputString(iFnum, 20)
            s1 = InputString(iFnum, 20)
            sSpectrum = InputString(iFnum, 20)
            ' REGULAR and QUADRATIC both give 0, and an unknown name leaves glIspec unchanged.
            If sSpectrum = "REGULAR             " Then glIspec = 0
            If sSpectrum = "QUADRATIC           " Then glIspec = 0

            If sSpectrum = "BRETSCHNEIDER       " Then glIspec = 1
            If sSpectrum = "JONSWAP             " Then glIspec = 3
            If sSpectrum = "OCHIHUBBLE          " Then glIspec = 4
            If sSpectrum = "INPUTUNI            " Then glIspec = 2
            If sSpectrum = "TENPARAMETER        " Then glIspec = 5 '*** Possible Z-D spectra input in ShipMo7
            If sSpectrum = "ODGPHINDCAST        " Then glIspec = 6 '*** Possible Z-D spectra input in ShipMo7
            If sSpectrum = "INPUTDIR            " Then glIspec = 7 '*** Possible Z-D spectra input in ShipMo7

            ' Of the nine singles after the station count only gfAngle is kept; the other eight
            ' land in gfDum.
            FileGet(iFnum, gfShipL)
            FileGet(iFnum, giNsta)
            FileGet(iFnum, gfDum)
            FileGet(iFnum, gfDum)
            FileGet(iFnum, gfDum)
            FileGet(iFnum, gfDum)
            FileGet(iFnum, gfDum)
            FileGet(iFnum, gfDum)
            FileGet(iFnum, gfAngle)
            FileGet(iFnum, gfDum)
            FileGet(iFnum, gfDum)

            FileGet(iFnum, giNstLoad)
            ' Load data exists only when giNstLoad > 0; the x positions take giNstLoad entries,
            ' but the four per-station arrays take giNsta.
            If giNstLoad > 0 Then
                Read_fArray(gfXstLoad, giNstLoad)
                Read_fArray(gfSectWeight, giNsta)
                Read_fArray(gfBuoyancy, giNsta)
                Read_fArray(gfStillShear, giNsta)
                Read_fArray(gfStillBend, giNsta)
            End If

            FileGet(iFnum, giNpos)
            Read_fArray(gfXst, giNpos)
            Read_fArray(gfYpos, giNpos)
            Read_fArray(gfZpos, giNpos)

            ' Each count is read just before the array it sizes, so this order must match the
            ' file.
            FileGet(iFnum, giNsp)
            Read_fArray(gfSpdKnot, giNsp)
            FileGet(iFnum, giNsd)
            Read_fArray(gfPsdir, giNsd)
            FileGet(iFnum, giNsea)
            Read_fArray(gfHsw, giNsea)
            Read_fArray(gfTsw, giNsea)

            FileGet(iFnum, giNw)
            FileGet(iFnum, gfWmin)
            FileGet(iFnum, gfDw)

            ' Bounds are inclusive, so every dimension has one slot more than the loops below
            ' fill.
            ReDim gfRaoAmp(giNsp, giNsd, 8, giNw)
            ReDim gfRaoPhs(giNsp, giNsd, 8, giNw)
            ReDim gfRaoLoadAmp(giNsp, giNsd, giNstLoad, 5, giNw)
            ReDim gfRaoLoadPhs(giNsp, giNsd, giNstLoad, 5, giNw)
            ReDim gfRms(giNsp, giNsea, 3, 8, giNsd)
            ReDim gfRmsx(giNsp, giNsea, 21, giNpos, giNsd)
            ReDim gfRmsLoad(giNsp, giNsea, 10, giNstLoad, giNsd)

            For j = 0 To giNsp - 1   ' Speed Loop
                ' Read in name of sea state and speed for tiltle block but do not need it

                s1 = InputString(iFnum, 40)
                FileGet(iFnum, gfDum)
                s1 = InputString(iFnum, 36)

                ' With giNsd = 4 and giNw = 30 this block is 8 × 4 × 30 = 960 amplitude/phase
                ' pairs, read response-outermost because bShip7 is True.
                ReadRAO(j, giNsd - 1, 7, giNw - 1)
                If giNstLoad > 0 Then
                    s2 = InputString(iFnum, 38)
                    ReadRaoLoad(j, 4, giNstLoad - 1, giNsd - 1, giNw - 1)
                End If

                For k = 0 To giNsea - 1 ' Sea State Loop
                    ' A REGULAR spectrum has no per-sea records, so the freshly ReDimmed RMS
                    ' arrays stay at zero.
                    If Trim(sSpectrum) <> "REGULAR" Then ' SeaState loop

                        ' Each block follows a skipped fixed-length label and holds 3 × 8 × giNsd
                        ' RMS values, 21 × giNpos × giNsd RMSx values or 10 × giNstLoad × giNsd
                        ' load RMS values.
                        s1 = InputString(iFnum, 36)
                        ReadRMS(j, k, 2, 7, giNsd - 1)
                        If giNpos > 0 Then
                            s1 = InputString(iFnum, 54)
                            ReadRMSx(j, k, 20, giNpos - 1, giNsd - 1)
                        End If
                        If giNstLoad > 0 Then
                            s3 = InputString(iFnum, 32)
                            ReadRmsLoad(j, k, 9, giNstLoad - 1, giNsd - 1)
                        End If
                    End If
                Next k

            Next j
            ' One trailing single decides gbFP0: exactly zero keeps it True, anything else sets it
            ' False.
            gbFP0 = True
            FileGet(iFnum, gfDum)
            If gfDum <> 0 Then gbFP0 = False

            FileClose(iFnum)
            giDataSource = SHIPMO7
            Read7File = 1
            gbDataLoaded = True

        Catch exError As Exception
            ' Finally closes the file on both paths; on failure the message is shown and 0
            ' returned.
            MessageBox.Show(exError.Message)
            Read7File = 0
        Finally
            FileClose(iFnum)
        End Try
    End Function

    ''' <summary>
    ''' Reads iUp singles into fVar(0) to fVar(iUp - 1); the array reference is passed ByVal, but
    ''' its elements are the caller's, so the global array is filled in place. An iUp of 0 reads
    ''' nothing, and an iUp beyond the array's length raises an out-of-range error that the readers
    ''' turn into a 0 result.
    ''' </summary>
    Public Sub Read_fArray(ByVal fVar() As Single, ByVal iUp As Integer)
        Dim i As Integer

        For i = 0 To iUp - 1
            FileGet(iFnum, fVar(i))
        Next i
    End Sub


    ''' <summary>
    ''' Fills speed slot i with amplitude and phase read alternately for each value, up to the
    ''' inclusive limits jlim, klim and llim, with the last index fastest. ShipMo6 nests the second
    ''' index outside the third and ShipMo7 the reverse, so both disk orders give the same array
    ''' layout.
    ''' </summary>
    Public Sub ReadRAO(ByVal i As Integer, ByVal jlim As Integer, ByVal klim As Integer, ByVal llim As Integer)
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer

        If bShip7 = False Then
            For j = 0 To jlim
                For k = 0 To klim
                    For l = 0 To llim
                        FileGet(iFnum, gfRaoAmp(i, j, k, l))
                        FileGet(iFnum, gfRaoPhs(i, j, k, l))
                    Next l
                Next k
            Next j
        Else
            For k = 0 To klim
                For j = 0 To jlim
                    For l = 0 To llim
                        FileGet(iFnum, gfRaoAmp(i, j, k, l))
                        FileGet(iFnum, gfRaoPhs(i, j, k, l))
                    Next l
                Next j
            Next k
        End If

    End Sub

    ''' <summary>
    ''' Limits are inclusive upper indices.
    ''' </summary>
    Public Sub ReadRMS(ByVal i As Integer, ByVal j As Integer, ByVal klim As Integer, ByVal llim As Integer, ByVal mlim As Integer)
        Dim k As Integer
        Dim l As Integer
        Dim m As Integer

        ' The last index varies fastest, matching the disk order of one block; i and j stay fixed
        ' for the call.
        For k = 0 To klim
            For l = 0 To llim
                For m = 0 To mlim
                    FileGet(iFnum, gfRms(i, j, k, l, m))
                Next m
            Next l
        Next k

    End Sub

    Public Sub ReadRMSx(ByVal i As Integer, ByVal j As Integer, ByVal klim As Integer, ByVal llim As Integer, ByVal mlim As Integer)
        Dim k As Integer
        Dim l As Integer
        Dim m As Integer

        ' Same nesting as ReadRMS, filling gfRmsx.
        For k = 0 To klim
            For l = 0 To llim
                For m = 0 To mlim
                    FileGet(iFnum, gfRmsx(i, j, k, l, m))
                Next m
            Next l
        Next k

    End Sub
    Public Sub ReadRmsLoad(ByVal i As Integer, ByVal j As Integer, ByVal klim As Integer, ByVal llim As Integer, ByVal mlim As Integer)
        Dim k As Integer
        Dim l As Integer
        Dim m As Integer

        ' Same nesting as ReadRMS, filling gfRmsLoad.
        For k = 0 To klim
            For l = 0 To llim
                For m = 0 To mlim
                    FileGet(iFnum, gfRmsLoad(i, j, k, l, m))
                Next m
            Next l
        Next k

    End Sub

    ''' <summary>
    ''' The file lists j outermost, but values are stored at (i, l, k, j, m); with Read7File passing
    ''' llim = giNsd - 1, the heading-sized index l lands in the second dimension and j in the
    ''' fourth, matching the ReDim layout.
    ''' </summary>
    Public Sub ReadRaoLoad(ByVal i As Integer, ByVal jlim As Integer, ByVal klim As Integer, ByVal llim As Integer, ByVal mlim As Integer)
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer
        Dim m As Integer

        For j = 0 To jlim
            For k = 0 To klim
                For l = 0 To llim
                    For m = 0 To mlim
                        FileGet(iFnum, gfRaoLoadAmp(i, l, k, j, m))
                        FileGet(iFnum, gfRaoLoadPhs(i, l, k, j, m))
                    Next m
                Next l
            Next k
        Next j
    End Sub


End Module
