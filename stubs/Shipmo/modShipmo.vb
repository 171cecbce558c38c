' Stand-in for the ship-motion program that writes Plotmo's input file (the "Plotmo Input File",
' *.PL7/*.BIN). That program is not here: this one writes a made-up ship in the layout that
' modFileIO.Read7File reads, field for field and in the same order.
'
' Usage: Shipmo FILE [ANGLE [SPECTRUM [METRIC|BRITISH [FLAG]]]]
'   ANGLE     spreading angle, 0 by default (unidirectional); anything else gives a short-crested file
'   SPECTRUM  spectrum name, JONSWAP by default; REGULAR writes no sea-state blocks
'   FLAG      the closing flag, 0 by default; non-zero tells Plotmo the stations run the other way
'
' The ship: length 100, 11 stations, load stations 1, 3, 5, 7, 9; positions 1 and 2 at x = 10 and
' 20; speeds 5, 10 and 15 kt; headings 0 to 330 by 30; sea states h=1, t=6 and h=2, t=8;
' frequencies 0.2 to 1.1 by 0.1.
' Each block value is Value(a, b, c, d, e) = 10000 a + 1000 b + 100 c + d + e / 100 of its indices
' (all from 0), so 12305.07 is a = 1, b = 2, c = 3, d = 5, e = 7:
'   motion RAO amplitude  Value(speed, 0, response, frequency, heading)
'   load RAO amplitude    Value(speed, component, station, frequency, heading)
'   RMS                   Value(speed, sea state, response, time base, heading)
'   RMS at positions      Value(speed, sea state, position, column, heading)
'   RMS loads             Value(speed, sea state, station, response, heading)
' Each phase is Phase(amplitude) = (amplitude Mod 360) - 180. Still water at station i: weight
' 100 + 10 i, buoyancy 120 + 10 i, shear 1000 (i - 5), bending 10000 i (10 - i).
Public Module modShipmo

    Public Const NSTA As Integer = 11
    Public Const NSTLOAD As Integer = 5
    Public Const NPOS As Integer = 2
    Public Const NSP As Integer = 3
    Public Const NSD As Integer = 12
    Public Const NSEA As Integer = 2
    Public Const NW As Integer = 10

    Function Main(ByVal sArgs() As String) As Integer
        If sArgs.Length = 0 Then
            Console.WriteLine("Usage: Shipmo FILE [ANGLE [SPECTRUM [METRIC|BRITISH [FLAG]]]]")
            Return 1
        End If
        ReDim Preserve sArgs(4)
        WriteFile(sArgs(0), CSng(Val(sArgs(1))), If(sArgs(2), "JONSWAP"), If(sArgs(3), "METRIC"), CSng(Val(sArgs(4))))
        Return 0
    End Function

    Public Function Value(ByVal a As Integer, ByVal b As Integer, ByVal c As Integer, ByVal d As Integer, ByVal e As Integer) As Single
        Return CSng(10000 * a + 1000 * b + 100 * c + d + e / 100)
    End Function

    Public Function Phase(ByVal fAmp As Single) As Single
        Return CSng((fAmp Mod 360) - 180)
    End Function

    Public Sub WriteFile(ByVal sFile As String, Optional ByVal fAngle As Single = 0, Optional ByVal sSpectrum As String = "JONSWAP", _
                         Optional ByVal sOutSys As String = "METRIC", Optional ByVal fFlag As Single = 0)
        Dim i, j, k, l, m As Integer
        Using w As New IO.BinaryWriter(IO.File.Create(sFile))
            Field(w, "STAND-IN", 20)
            Field(w, "Stand-in ship, " & sSpectrum & " spectrum, spreading angle " & fAngle, 100)
            Field(w, sOutSys, 20)
            Field(w, "", 20)
            Field(w, "", 20)
            Field(w, sSpectrum, 20)

            w.Write(100.0F)
            w.Write(NSTA)
            For i = 1 To 6
                w.Write(0.0F)
            Next i
            w.Write(fAngle)
            w.Write(0.0F)
            w.Write(0.0F)

            w.Write(NSTLOAD)
            For i = 0 To NSTLOAD - 1
                w.Write(CSng(2 * i + 1))
            Next i
            For i = 0 To NSTA - 1
                w.Write(CSng(100 + 10 * i))
            Next i
            For i = 0 To NSTA - 1
                w.Write(CSng(120 + 10 * i))
            Next i
            For i = 0 To NSTA - 1
                w.Write(CSng(1000 * (i - 5)))
            Next i
            For i = 0 To NSTA - 1
                w.Write(CSng(10000 * i * (NSTA - 1 - i)))
            Next i

            w.Write(NPOS)
            For i = 1 To NPOS
                w.Write(CSng(10 * i))
            Next i
            For i = 1 To NPOS
                w.Write(1.0F)
            Next i
            For i = 1 To NPOS
                w.Write(2.0F)
            Next i

            w.Write(NSP)
            For i = 0 To NSP - 1
                w.Write(CSng(5 * (i + 1)))
            Next i
            w.Write(NSD)
            For i = 0 To NSD - 1
                w.Write(CSng(30 * i))
            Next i
            w.Write(NSEA)
            For i = 0 To NSEA - 1
                w.Write(CSng(i + 1))
            Next i
            For i = 0 To NSEA - 1
                w.Write(CSng(6 + 2 * i))
            Next i
            w.Write(NW)
            w.Write(0.2F)
            w.Write(0.1F)

            For i = 0 To NSP - 1
                Field(w, "SPEED " & (i + 1), 40)
                w.Write(CSng(5 * (i + 1)))
                Field(w, "MOTION RAO", 36)
                ' Responses outermost, then headings, then frequencies; amplitude and phase alternate.
                For k = 0 To 7
                    For j = 0 To NSD - 1
                        For l = 0 To NW - 1
                            Pair(w, Value(i, 0, k, l, j))
                        Next l
                    Next j
                Next k
                Field(w, "LOAD RAO", 38)
                For m = 0 To 4
                    For k = 0 To NSTLOAD - 1
                        For j = 0 To NSD - 1
                            For l = 0 To NW - 1
                                Pair(w, Value(i, m, k, l, j))
                            Next l
                        Next j
                    Next k
                Next m
                If Trim(sSpectrum) <> "REGULAR" Then
                    For k = 0 To NSEA - 1
                        Field(w, "RMS", 36)
                        Block(w, i, k, 3, 8)
                        Field(w, "RMS AT POSITIONS", 54)
                        Block(w, i, k, 21, NPOS)
                        Field(w, "RMS LOADS", 32)
                        Block(w, i, k, 10, NSTLOAD)
                    Next k
                End If
            Next i
            w.Write(fFlag)
        End Using
    End Sub

    ''' <summary>
    ''' A sea-state block: iOuter columns outermost, then iInner rows, then headings.
    ''' </summary>
    Private Sub Block(ByVal w As IO.BinaryWriter, ByVal iSpeed As Integer, ByVal iSea As Integer, ByVal iOuter As Integer, ByVal iInner As Integer)
        Dim j, l, m As Integer
        For m = 0 To iOuter - 1
            For l = 0 To iInner - 1
                For j = 0 To NSD - 1
                    w.Write(Value(iSpeed, iSea, l, m, j))
                Next j
            Next l
        Next m
    End Sub

    Private Sub Pair(ByVal w As IO.BinaryWriter, ByVal fAmp As Single)
        w.Write(fAmp)
        w.Write(Phase(fAmp))
    End Sub

    ''' <summary>
    ''' A text field of iLen characters, padded with spaces, one byte a character.
    ''' </summary>
    Private Sub Field(ByVal w As IO.BinaryWriter, ByVal s As String, ByVal iLen As Integer)
        w.Write(System.Text.Encoding.ASCII.GetBytes(Left(s & Space(iLen), iLen)))
    End Sub

End Module
