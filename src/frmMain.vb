' The main window of the plotting program: on load it sets the module-level plot state to RAO
' motion magnitude with unidirectional seas, reads the data file named on the command line or a
' default one, fills the combos and draws the first chart. Menu handlers change the kind of plot
' through SetPlot or RMS_MenuSelect and then draw with SetRAO, SetRMS, SetPolar or SetStatic.
' Combo handlers return at once while gbIgnoreEvent is True, update the matching controls and
' redraw through PlotSwitchboard. All shared state lives in globals from the imported modules, so
' any code that fills or selects combos must set gbIgnoreEvent to True first and back to False
' afterwards, or the handlers fire in the middle of the update.
Option Strict On
Option Explicit On

Imports Plotmo.modGlobals
Imports System.Drawing.Imaging
Imports Plotmo.modClickRoutineOverrides
Imports Plotmo.modSettingRAOData
Imports Plotmo.modSettingFormControls
Imports Plotmo.modSettingChartComponents
Imports Plotmo.modSettingRMSData
Imports Plotmo.modRMS_RAO_POLARMenuSelect
Imports Plotmo.modSettingStaticData

Public Class frmMain

    ''' <summary>
    ''' Set by ParseCommandLine to the text from the first separator after the file name onward,
    ''' separator included, and read only by CommandButtonExitEvent to build the title of the window
    ''' to activate.
    ''' </summary>
    Dim msVer As String	' version of main program (from the command line)

    ''' <summary>
    ''' Order matters: defaults go into the globals before the file is read, the combos are filled
    ''' from the read data, and the first chart is drawn by cboRespClickEvent. Any exception skips
    ''' the remaining steps and only shows its message.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim J As Integer

        Try

            Me.Text = "PlotmoPC v" & Application.ProductVersion

            gbDataLoaded = False
            giMagPhs = MAGNITUDE
            giUniShort = UNIDIR
            giMotLoad = MOTION0

            giPlot = RAO

            SetComboVis()
            InitRmsXindices()

            ' A failed read only shows a message inside ParseCommandLine, so loading continues and
            ' the combos are filled from whatever data the globals hold.
            ParseCommandLine(Command()) ' this will read an input file if there is one

            FillResponse(cboResp)
            SetComboItem(cboResp, 0)
            SetComboItem(cboTimeBase, 0)
            SetComboItem(cboXAxis, 0)

            ' Checking radNew raises radNew_CheckedChanged; with the flag set, that handler
            ' returns without calling radNewClickRoutine.
            gbIgnoreEvent = True
            radNew.Checked = True
            gbIgnoreEvent = False

            ' RAO is set again just before SetForm and SetUnitLabels, so both see the RAO state
            ' whatever the calls before them changed.
            giPlot = RAO

            SetForm()
            SetUnitLabels()

            cboRespClickEvent()

            ' Cleared after the first draw, so the loop runs over every index from XMIN to YMAX
            ' once the chart exists.
            For J = XMIN To YMAX
                gbManSet(J) = False
            Next J

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Rescales a layout built for an 800 x 600 screen. For a 1600 x 1200 screen, fXFact = 1600 /
    ''' 800 / 15 ≈ 0.133 and fFact = 1200 / 600 / 16 = 0.125, which gives lTop = CLng(7770 * 0.125)
    ''' = 971.
    ''' </summary>
    Private Sub SizeScreen()

        Dim fFact, fXFact As Single
        Dim lScreenHeight As Long
        Dim sMsg As String
        Dim lTop As Long
        Dim lScreenWidth As Long		' screen height & width used to set the size
        lScreenWidth = Screen.PrimaryScreen.Bounds.Width
        fXFact = CSng(lScreenWidth / 800 / 15) 'vbp 15 instead of 15.36 inorder to make each x fit...

        lScreenHeight = Screen.PrimaryScreen.Bounds.Height
        ' End stops the whole process at once, so nothing after the message runs on a screen under
        ' 600 pixels high.
        If lScreenHeight < 600 Then
            sMsg = "Screen Resolution must be at least 800 x 600 (Small Fonts).  Please resize your display"
            MsgBox(sMsg)
            End
        End If

        ' This test always holds here, because smaller screens have already ended the program.
        If lScreenHeight >= 600 Then
            fFact = CSng(lScreenHeight / 600 / 16) 'vbp 16 instead of 16.36 inorder to make each x fit...

            'Scale the position of all objects so that they have size and position
            'that are directly proportional with respect to their original position on
            'the screen in an 800 by 600 (Small Fonts) display.
            lTop = CLng(7770 * fFact)


            cmdClear.Top = CInt(lTop)
            cmdClear.Left = CInt(cmdClear.Left * fXFact)
            cmdPrint.Top = CInt(lTop)
            cmdExit.Top = CInt(lTop)

            ' glChTop and glChBot keep the scaled chart edges in globals, and the warning label is
            ' placed from them.
            glChTop = CLng(C1Chart1.Top * fFact)
            C1Chart1.Top = CInt(glChTop)

            C1Chart1.Height = CInt(6255 * fFact)
            C1Chart1.Width = CInt(C1Chart1.Width * fXFact)

            glChBot = C1Chart1.Top + C1Chart1.Height

            ' The warning label goes 2% below the chart bottom and is centred on the chart's
            ' horizontal midpoint.
            lblRAOWarn.Top = CInt(glChBot * 1.02)
            lblRAOWarn.Left = CInt(C1Chart1.Left + (C1Chart1.Width / 2) - (lblRAOWarn.Width / 2))
        End If

    End Sub

    ''' <summary>
    ''' For a line like C:\My Data\a.pl7 v3.1, lExt points at ".PL7", the space search starts one
    ''' character later, j finds the space before v3.1, sFile becomes C:\My Data\a.pl7 and msVer
    ''' becomes " v3.1" with its leading space.
    ''' </summary>
    Private Sub ParseCommandLine(ByVal sLine As String)
        ' Parse the command Line for a full path to the file to be loaded

        Dim j As Integer
        Dim lExt As Integer
        Dim lSpace As Integer
        Dim sFile As String

        ' remove the quotes around quoted strings in the command line string
        sLine = sLine.Replace("""", "")
        ' Each InStr gives 0 when the extension is absent; with no extension, lExt is 0 and the
        ' separator search starts from the first character.
        lExt = InStr(UCase(sLine), ".PL7") + InStr(UCase(sLine), ".BIN")

        ' The separator is looked for after the extension, so spaces in a path stay in the file name.
        lSpace = lExt + 1
        ' InStr gives 0 when no separator exists, so a line with nothing after the file name
        ' leaves j at 0 and the whole line is used as the file name.
        j = InStr(lSpace, sLine, " ") + InStr(lSpace, sLine, vbTab)

        sFile = sLine
        ' A separator found at position 1 would give an empty name, so the line is then kept
        ' whole.
        If j > 1 Then
            sFile = Mid(sLine, 1, j - 1)
            msVer = Mid(sLine, j)
        End If


        ' An empty command line falls back to Shipmo7.bin in the application folder.
        If sFile = "" Then
            sFile = My.Application.Info.DirectoryPath & "\Shipmo7.bin"


        End If

        ' A zero return from Read7File is treated as a failed read.
        If Read7File(sFile) = 0 Then
            ' Returns quietly to the caller, which goes on to fill the form from the current
            ' globals.
            MsgBox("Could not read default file: " & sFile & "  Please load a data file.")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Fills the heading, sea state, speed, position and load combos while handlers are suppressed,
    ''' so filling them does not trigger redraws. A gfAngle of 0 shows a spread of 90 in the text
    ''' box.
    ''' </summary>
    Private Sub SetForm()

        gbIgnoreEvent = True

        FillHead()
        FillSeaState()
        FillSpeed()
        FillPositions(cboPosition)
        SetMenuSelections()

        FillLoadCombos()
        SetLoadComboVis(False)

        If gfAngle = 0 Then
            txtSpread.Text = "90"

        Else
            txtSpread.Text = CStr(gfAngle)
        End If

        gbIgnoreEvent = False

        ' Set after the flag is cleared, so any handler on the title box runs normally.
        txtTitle1.Text = sTitle


    End Sub

    ''' <summary>
    ''' Cancelling the dialog leaves FileName empty and exits with every global unchanged. A failed
    ''' read also exits after a message. A successful read resets the plot state as on load and
    ''' redraws with the new data.
    ''' </summary>
    Private Sub mnuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileOpen.Click

        Dim dlg As OpenFileDialog = New OpenFileDialog()

        With dlg
            .CheckFileExists = True
            .Title = "Plotmo Input File (*.PL7;*.BIN) Open File"
            .Filter = "Plotmo Input File (*.PL7; *.BIN)|*.PL7; *.BIN"
            .InitialDirectory = My.Application.Info.DirectoryPath
        End With

        dlg.ShowDialog()

        Dim iRet As Integer
        Dim sFile As String = dlg.FileName
        If sFile = "" Then
            Exit Sub
        End If

        ' The wait cursor covers only the read; it is restored before the result is checked.
        Cursor.Current = Cursors.WaitCursor

        iRet = Read7File(sFile)

        Cursor.Current = Cursors.Default

        If iRet = 0 Then
            MsgBox("Could not read input file")
            Exit Sub
        End If

        giMagPhs = MAGNITUDE
        giUniShort = UNIDIR
        giMotLoad = MOTION0
        giPlot = RAO

        FillResponse(cboResp)

        'vy  need the following so that cboRespClickEvent - most times not used...

        SetComboItem(cboResp, 0)
        SetForm()
        cboRespClickEvent()

    End Sub

    Private Sub mnuFilePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFilePrint.Click

        PrintCommand()

    End Sub

    ''' <summary>
    ''' The header shows SetTitle(1) only for the printout and goes back to SetTitle(0) afterwards.
    ''' The copy menu item swaps the header in the same way around SaveImage.
    ''' </summary>
    Private Sub PrintCommand()

        C1Chart1.Header.Text = SetTitle(1)
        C1Chart1.PrintChart(CType(3, C1.Win.C1Chart.PrintScaleEnum))
        C1Chart1.Header.Text = SetTitle(0)

    End Sub

    Private Sub mnuFileCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileCopy.Click

        'Copy plot to clipboard

        C1Chart1.Header.Text = SetTitle(1)
        C1Chart1.SaveImage(ImageFormat.Bmp)

        C1Chart1.Header.Text = SetTitle(0)

    End Sub

    Private Sub mnuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExit.Click

        End

    End Sub

    ''' <summary>
    ''' AppActivate looks for the window whose title begins with "ShipmoPC  " followed by msVer.
    ''' Under On Error Resume Next, a failed activation is ignored and End still closes this
    ''' program.
    ''' </summary>
    Private Sub CommandButtonExitEvent()

        'Before exit, check to see if there is a button to press
        On Error Resume Next

        If msVer = "" Then
            msVer = "v3.0.27" ' vbp
        End If
        AppActivate("ShipmoPC  " & msVer & " -")

        End

    End Sub

    ''' <summary>
    ''' Of the two motion menu items, only the magnitude one calls ResetChart before redrawing. The
    ''' load items add the "Station" x-axis entry at index 4, and the motion items remove it.
    ''' </summary>
    Private Sub mnuRAOMotionMag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRAOMotionMag.Click
        lblRAOWarn.Text = DefaultNote

        ResetChart(C1Chart1)
        EnableCombos(True, RAO)
        SetLoadComboVis(False)
        RemoveComboItem(cboXAxis, 4)

        giMagPhs = MAGNITUDE
        SetPlot(MOTION0)
        SetRAO(C1Chart1)
        cboXAxis.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' giPlot is RAO, RMS or POLAR; giMotLoad is MOTION0 for motions, MOTION1 for motions at a
    ''' position other than the first, and LOADS for loads. An omitted iNewPlot is RAO.
    ''' </summary>
    Public Sub SetPlot(ByVal iNewMotion As Integer, Optional ByVal iNewPlot As Integer = RAO)

        ' Returns early when nothing changes, so choosing the same kind of plot again keeps the y
        ' limits, the response list and the current plot.
        If iNewMotion = giMotLoad And iNewPlot = giPlot Then
            Exit Sub

        End If

        giMotLoad = iNewMotion
        ' Positions are refilled only when the plot kind changes, and this is tested before giPlot
        ' is overwritten.
        If giPlot <> iNewPlot Then
            FillPositions(cboPosition)
        End If

        giPlot = iNewPlot
        ' After any change, the y limits are reset, the response list is refilled with its first
        ' item selected, and radNewClickRoutine starts a new plot.
        ResetYminmax()
        FillResponse(cboResp)
        SetComboItem(cboResp, 0)
        SetUnitLabels()
        radNewClickRoutine()
    End Sub

    Private Sub mnuRAOMotionPhase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRAOMotionPhase.Click
        lblRAOWarn.Text = DefaultNote
        EnableCombos(True, RAO)
        SetLoadComboVis(False)
        RemoveComboItem(cboXAxis, 4)

        giMagPhs = PHASE
        SetPlot(MOTION0)
        SetRAO(C1Chart1)
        cboXAxis.SelectedIndex = 0

    End Sub

    Private Sub mnuRAOLoadMag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRAOLoadMag.Click
        ' The load magnitude item is the only RAO menu item that shows RAOMagnitudeNote instead of
        ' DefaultNote.
        lblRAOWarn.Text = RAOMagnitudeNote

        EnableCombos(True, RAO)
        SetLoadComboVis(True)

        giMagPhs = MAGNITUDE
        SetPlot(LOADS)
        SetRAO(C1Chart1)
        AddComboItem(cboXAxis, 4, "Station")
    End Sub

    Private Sub mnuRAOLoadPhase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRAOLoadPhase.Click
        lblRAOWarn.Text = DefaultNote
        EnableCombos(True, RAO)
        SetLoadComboVis(True)

        giMagPhs = PHASE
        SetPlot(LOADS)
        SetRAO(C1Chart1)
        AddComboItem(cboXAxis, 4, "Station")

    End Sub

    Private Sub mnuRMSMotionUni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRMSMotionUni.Click
        ' Position 0, the CG, makes the position handler keep giMotLoad at MOTION0.
        SetComboItem(cboPosition, 0) 'use this for arbitrary SCS

        ' The three arguments choose the seas (unidirectional or short-crested), motions or loads,
        ' and RMS or POLAR.
        RMS_MenuSelect(UNIDIR, MOTION0, RMS)

    End Sub

    Private Sub mnuRMSMotionShort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRMSMotionShort.Click
        SetComboItem(cboPosition, 0) 'use this for arbitrary SCS

        RMS_MenuSelect(SHCREST, MOTION0, RMS)

    End Sub

    Private Sub mnuRMSLoadUni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRMSLoadUni.Click
        RMS_MenuSelect(UNIDIR, LOADS, RMS)
    End Sub

    Private Sub mnuRMSLoadShort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRMSLoadShort.Click
        RMS_MenuSelect(SHCREST, LOADS, RMS)

    End Sub

    Private Sub mnuPolarMotionUni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPolarMotionUni.Click
        ' Each polar menu item clears gbPolarSpd before selecting, as the sea state, time base and
        ' position handlers also do.
        gbPolarSpd = False
        RMS_MenuSelect(UNIDIR, MOTION0, POLAR) 'v2.44

    End Sub

    Private Sub mnuPolarMotionShort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPolarMotionShort.Click
        gbPolarSpd = False
        RMS_MenuSelect(SHCREST, MOTION0, POLAR) 'v2.44

    End Sub

    Private Sub mnuPolarLoadUni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPolarLoadUni.Click
        gbPolarSpd = False
        RMS_MenuSelect(UNIDIR, LOADS, POLAR)
    End Sub

    Private Sub mnuPolarLoadShort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPolarLoadShort.Click
        gbPolarSpd = False
        RMS_MenuSelect(SHCREST, LOADS, POLAR)
    End Sub

    Private Sub mnuStatic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStatic.Click

        SetStatic(C1Chart1)

    End Sub

    Private Sub cboResp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboResp.SelectedIndexChanged

        ' Reset the autoscale on the chart, but don't change the other settings
        cboRespClickEvent()

    End Sub

    ''' <summary>
    ''' Only a speed change in POLAR, or Clear in POLAR, sets gbPolarSpd to True. In POLAR no
    ''' control routine runs here, and PlotSwitchboard redraws in every mode.
    ''' </summary>
    Private Sub cboSpeed_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSpeed.SelectedIndexChanged

        If gbIgnoreEvent Then
            Exit Sub

        End If

        If giPlot = POLAR Then
            gbPolarSpd = True ' vbp 2.7
        End If

        If giPlot = RAO Then
            SetRaoControls("cboSpeed")
        End If

        If giPlot = RMS Then
            SetRmsControls("cboSpeed")
        End If

        PlotSwitchboard()
    End Sub

    ''' <summary>
    ''' giPos comes straight from the selected index. The chosen motion state goes to SetPlot with
    ''' the current giPlot, so it returns early if the state is unchanged, for example when moving
    ''' between two positions other than the CG. RMS and POLAR are then redrawn here, but RAO is
    ''' not.
    ''' </summary>
    Private Sub cboPosition_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPosition.SelectedIndexChanged
        ' const as for others but without the call RMSMENU_SELECT

        If gbIgnoreEvent Then
            Exit Sub

        End If

        gbPolarSpd = False 'vbp 2.7
        SetRmsControls("cboPosition")
        giPos = cboPosition.SelectedIndex

        SetUnitLabels()

        ' Loads stay LOADS whatever the position; for motions, the CG gives MOTION0 and any other
        ' position MOTION1.
        If giMotLoad <> LOADS Then
            If giPos = CG Then
                SetPlot(MOTION0, giPlot)
            End If

            If giPos <> CG Then
                SetPlot(MOTION1, giPlot)
            End If
        Else
            SetPlot(LOADS, giPlot)
        End If

        If giPlot = RMS Then
            SetRMS(C1Chart1)
        End If

        If giPlot = POLAR Then
            SetPolar(C1Chart1)
        End If

    End Sub

    Private Sub cboSeaState_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSeaState.SelectedIndexChanged

        If gbIgnoreEvent Then
            Exit Sub

        End If

        gbPolarSpd = False 'vbp 2.7
        SetRmsControls("cboSeaState")

        PlotSwitchboard()
    End Sub

    ''' <summary>
    ''' Station changes are passed only to the RAO controls, whatever the current plot kind.
    ''' </summary>
    Private Sub cboStation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStation.SelectedIndexChanged

        If gbIgnoreEvent Then
            Exit Sub

        End If


        SetRaoControls("cboStation")
        PlotSwitchboard()
    End Sub

    Private Sub cboHead_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboHead.SelectedIndexChanged
        If gbIgnoreEvent Then
            Exit Sub

        End If

        If giPlot = RAO Then
            SetRaoControls("cboHead")
        End If

        If giPlot = RMS Then
            SetRmsControls("cboHead")

        End If

        PlotSwitchboard()

    End Sub

    Private Sub cboTimeBase_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTimeBase.SelectedIndexChanged

        If gbIgnoreEvent Then
            Exit Sub

        End If

        gbPolarSpd = False 'vbp 2.7
        SetUnitLabels()
        PlotSwitchboard()

    End Sub

    Private Sub cboFreq_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFreq.SelectedIndexChanged
        If gbIgnoreEvent Then
            Exit Sub

        End If

        SetRaoControls("cboFreq")

        PlotSwitchboard()

    End Sub

    ''' <summary>
    ''' In RAO mode an x-axis change enables the option to add a curve to the current plot.
    ''' </summary>
    Private Sub cboXAxis_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboXAxis.SelectedIndexChanged
        If gbIgnoreEvent Then
            Exit Sub

        End If

        If giPlot = RAO Then
            radAdd.Enabled = True

        End If

        PlotSwitchboard()

    End Sub

    Private Sub C1Chart1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1Chart1.MouseUp

        'Activate the chart property dialog when the right mouse button is clicked
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            'Activate the chart property dialog
            C1Chart1.ShowProperties()

        End If

    End Sub

    Private Sub radNew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radNew.CheckedChanged

        If gbIgnoreEvent Then
            Exit Sub

        End If

        radNewClickRoutine()
    End Sub

    Private Sub radAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAdd.Click
        radAddClickRoutine()

    End Sub

    ''' <summary>
    ''' After the series are removed, the flag is forced False so that radNewClickRoutine and the
    ''' redraw run even if a handler was suppressed at the time.
    ''' </summary>
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click

        ' Clears the screen & turns off everything that can be plotted and makes the new plot # 1

        ' Force plot reset when screen is cleared
        ' rather than resetting a chart that was never used

        C1Chart1.ChartGroups(0).ChartData.SeriesList.RemoveAll()
        gbIgnoreEvent = False 'vbp 2.5
        radNewClickRoutine()

        If giPlot = POLAR Then
            gbPolarSpd = True ' vbp 2.7
        End If

        PlotSwitchboard()

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click


        ' End closes the program whatever happens; no exit prompt or activation of another window
        ' is made here.
        On Error Resume Next
        End

    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click

        'Code for Print button

        PrintCommand()

    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click

        frmAbout.ShowDialog()

    End Sub

    Private Sub mnuHelpContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpContents.Click

        ' The help file name has no folder, so ShowHelp resolves it as a relative path.
        Help.ShowHelp(Me, "PlotmoPC.chm")

    End Sub

    Private Sub mnuPlotmo_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuPlotmo.ItemClicked

    End Sub
End Class
