''' <summary>
''' Holds program-wide state: integer constants naming modes and file types, physical constants, the
''' header values and result arrays filled by the file readers, the current UI selections, and flags
''' that coordinate event handlers. Header counts read from the file size the dynamic result arrays,
''' which stay unallocated until Read6File or Read7File ReDims them.
''' </summary>
Module modGlobals
    ' Local constants
    '----------------
    ' Magic numbers: Constants used in program intead of 0,1,2 etc

    Public Const DEMO As Boolean = False

    ''' <summary>
    ''' Stored in giDataSource by whichever reader loaded the file.
    ''' </summary>
    Public Const SHIPMO6 As Integer = 0
    Public Const SHIPMO7 As Integer = 1
    Public Const BRITISH As Integer = 0
    Public Const SIUNITS As Integer = 1
    Public Const MOTION0 As Integer = 0
    Public Const MOTION1 As Integer = 1
    ''' <summary>
    ''' Values of giMotLoad; LOADS makes radNewClickRoutine add a Station x-axis entry.
    ''' </summary>
    Public Const LOADS As Integer = 2
    Public Const MAGNITUDE As Integer = 0
    Public Const PHASE As Integer = 1
    Public Const UNIDIR As Integer = 0
    Public Const SHCREST As Integer = 1
    ''' <summary>
    ''' Values of giPlot; PlotSwitchboard draws for the first three only.
    ''' </summary>
    Public Const RAO As Integer = 0
    Public Const RMS As Integer = 1
    Public Const POLAR As Integer = 2
    Public Const STATIK As Integer = 3
    Public Const DIMEN As Integer = 0
    Public Const NODIM As Integer = 1
    Public Const CG As Integer = 0

    ' These constants are used in MAnualSetting routines
    Public Const XMIN As Integer = 0
    Public Const XMAX As Integer = 1
    Public Const YMIN As Integer = 2
    Public Const YMAX As Integer = 3

    ' RAO defaults
    Public Const DtoRad As Double = 0.01745329237161969#
    ''' <summary>
    ''' 3.28083 is feet per metre: 10 m × 3.28083 ≈ 32.8 ft, and feet divided by it give metres.
    ''' </summary>
    Public Const FtoM As Double = 3.28083
    Public Const GEE As Double = 9.80665
    Public Const PI As Double = 3.14159265359
    Public Const HPI As Double = 1.5707963
    Public DefaultNote As String = "NOTE: RAO values based upon the first sea state calculated for."
    Public RAOMagnitudeNote As String = "NOTE : Horizontal and Vertical shear are non-dimensionalized by (0.001 RHO*G*B*L*A)" & vbCrLf & vbTab & "Torsion, Vertical and Horizontal moment are non-dimensionalized by (0.001 RHO*G*B*L*L*A)"

    ' Global variables

    Public gsPgmID As String
    Public sTitle As String
    Public gsOutSys As String
    Public sSpectrum As String
    ''' <summary>
    ''' The readers set these counts; giNsp sizes the first dimension of every result array, and
    ''' giNsd the second of the RAO arrays and the last of the RMS arrays.
    ''' </summary>
    Public giNsp As Integer
    Public gfUkmin As Single
    Public gfDuk As Single
    Public giNsea As Integer
    Public giNsd As Integer
    Public gfAngle As Single
    Public glIspec As Long
    Public gfShipL As Single
    ''' <summary>
    ''' Scratch target for singles the readers skip; its last value decides gbFP0.
    ''' </summary>
    Public gfDum As Single
    Public giNsta As Integer
    Public giNstLoad As Integer
    Public giNw As Integer
    Public gfWmin As Single
    Public gfDw As Single
    Public glIout As Long
    Public giNpos As Integer

    Public gfSlamex As Single
    Public gfThr As Single

    ' These are used generally to determine the number of plots
    Public glNPlots As Long

    Public gfYMin As Single
    Public gfYMax As Single

    ' Stuff to make subroutine languages agree

    Public glChTop As Long
    Public glChBot As Long

    ' Data structures

    Public glIsea(10) As Long

    ' ----------------------------------------------------
    ' Definition of general load dimensions
    ' ----------------------------------------------------
    Public gfHsw(10) As Single
    Public gfTsw(10) As Single
    ''' <summary>
    ''' Bounds are upper indices, so gfPsdir holds 37 entries and the arrays declared with 10 or 21
    ''' hold 11 or 22; Read7File fills them from file counts without resizing.
    ''' </summary>
    Public gfPsdir(36) As Single
    Public gfXstLoad(21) As Single
    Public gfSectWeight(21) As Single
    Public gfBuoyancy(21) As Single
    Public gfStillShear(21) As Single
    Public gfStillBend(21) As Single

    ' ----------------------------------------------------
    ' Ship data
    ' ----------------------------------------------------
    Public gfSpdKnot(10) As Single
    ''' <summary>
    ''' Read6File always fills ten entries here; Read7File fills giNpos.
    ''' </summary>
    Public gfXst(10) As Single
    Public gfYpos(10) As Single
    Public gfZpos(10) As Single
    Public gfDrst(10) As Single
    Public gfForm(10) As Single
    Public gfFreeb(10) As Single
    Public gfSlff(10) As Single
    ' ----------------------------------------------------
    ' RAO storage
    ' ----------------------------------------------------
    Public gfRaoAmp(,,,) As Single
    Public gfRaoPhs(,,,) As Single
    Public gfRaoLoadAmp(,,,,) As Single
    Public gfRaoLoadPhs(,,,,) As Single
    Public gfRms(,,,,) As Single
    Public gfRmsx(,,,,) As Single
    Public gfRmsLoad(,,,,) As Single

    ' ----------------------------------------------------
    ' Response storage
    ' ----------------------------------------------------
    Public gbFP0 As Boolean ' controls negative frequencies

    ' ----------------------------------------------------
    ' Short Crest sea heights
    ' ----------------------------------------------------
    Public gfShortCrest(40) As Single
    Public giRmsx6(11) As Integer
    Public giRmsx7(10) As Integer

    ''' <summary>
    ''' Four elements, 0 to 3, the same range as XMIN to YMAX.
    ''' </summary>
    Public gbManSet(3) As Boolean

    Public giMagPhs As Integer
    Public giUniShort As Integer

    ' data Source SHIPMO6 or SHIPMO7
    Public giDataSource As Integer
    Public giMotLoad As Integer
    Public giPlot As Integer
    Public giPos As Integer
    Public giSea As Integer
    Public giTime As Integer
    Public giXaxis As Integer
    Public giSpeed As Integer
    Public giHead As Integer
    Public giResp As Integer

    ' Flags various states
    Public gbDataLoaded As Boolean
    ''' <summary>
    ''' While True, the click routines return at once; radAddClickRoutine raises it around a
    ''' programmatic uncheck.
    ''' </summary>
    Public gbIgnoreEvent As Boolean
    ''' <summary>
    ''' Cleared whenever the response combo changes.
    ''' </summary>
    Public gbPolarSpd As Boolean
End Module
