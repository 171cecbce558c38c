Module modSettingFormControls
    ''' <summary>
    ''' GetComboState runs first so giTime matches cboTimeBase. A response must be selected, or
    ''' SelectedItem.ToString fails. If glIout is neither BRITISH nor SIUNITS, the linear label keeps its
    ''' previous text.
    ''' </summary>
    Friend Sub SetUnitLabels()

        'Sets time base units based on radio menu selections
        GetComboState()

        Select Case frmMain.cboResp.SelectedItem.ToString
            Case "Roll", "Pitch", "Yaw"
                frmMain.lblTimeBaseUnits.Text = "Degrees"
            Case "Surge", "Sway", "Heave"
                If glIout = BRITISH Then frmMain.lblTimeBaseUnits.Text = "Feet"
                If glIout = SIUNITS Then frmMain.lblTimeBaseUnits.Text = "Meters"
            Case Else
                If glIout = BRITISH Then frmMain.lblTimeBaseUnits.Text = "Feet"
                If glIout = SIUNITS Then frmMain.lblTimeBaseUnits.Text = "Meters"
        End Select

        If giTime = 1 Then frmMain.lblTimeBaseUnits.Text = frmMain.lblTimeBaseUnits.Text & "/sec."
        ' The second test reads the text set by the first, so linear units become "g" and angles
        ' become "Degrees/sec^2". For giTime = 0 the plain unit stays.
        If giTime = 2 Then
            If frmMain.lblTimeBaseUnits.Text <> "Degrees" Then
                frmMain.lblTimeBaseUnits.Text = "g"
            End If
            If frmMain.lblTimeBaseUnits.Text = "Degrees" Then frmMain.lblTimeBaseUnits.Text = "Degrees/sec^2"
        End If
        If giTime = 3 Then
            If frmMain.lblTimeBaseUnits.Text <> "Degrees" Then
                frmMain.lblTimeBaseUnits.Text = "g/sec"
            End If
            If frmMain.lblTimeBaseUnits.Text = "Degrees" Then frmMain.lblTimeBaseUnits.Text = "Degrees/sec^3"
        End If

    End Sub
    Friend Sub GetComboState()
        'Returns the user selection of criteriaComboBoxes

        With frmMain
            giPos = .cboPosition.SelectedIndex
            giSea = .cboSeaState.SelectedIndex
            giTime = .cboTimeBase.SelectedIndex
            giHead = .cboHead.SelectedIndex
            giResp = .cboResp.SelectedIndex
            giSpeed = .cboSpeed.SelectedIndex
            giXaxis = .cboXAxis.SelectedIndex
            ' Only the position index is forced to 0. The other indexes stay -1 when nothing is
            ' selected.
            If giPos = -1 Then giPos = 0  'Reset SelectedIndex value if combos cleared

        End With

    End Sub

    Friend Sub SetRaoControls(ByVal sName As String)
        With frmMain
            'Manages the enabled state of Criteria combos, based on addition of data
            'to the plot flag (radAdd.Checked = True) and name of the combo to leave enabled

            If .radAdd.Checked = True Then
                ' sName must match these strings exactly (note "cboXaxis"). The named combo is
                ' left as it was, not enabled.
                If sName <> "cboStation" Then .cboStation.Enabled = False
                If sName <> "cboXaxis" Then .cboXAxis.Enabled = False
                If sName <> "cboSpeed" Then .cboSpeed.Enabled = False
                If sName <> "cboHead" Then .cboHead.Enabled = False
                If sName <> "cboResp" Then .cboResp.Enabled = False
                If sName <> "cboFreq" Then .cboFreq.Enabled = False
            Else
                .cboStation.Enabled = True
                .cboXAxis.Enabled = True
                .cboSpeed.Enabled = True
                .cboHead.Enabled = True
                .cboFreq.Enabled = True
                .cboResp.Enabled = True
            End If
        End With
    End Sub
    ''' <summary>
    ''' Items appear in call order whatever number is passed, so a selection's index (giResp) is its
    ''' place in the list. The list is cleared first, so no entries are carried over.
    ''' </summary>
    Friend Sub FillResponse(ByRef cboResp As ComboBox)
        'Fills Response Combo Box with values based on giMotLoad, giPlot and giDataSource settings
        cboResp.Items.Clear()

        If giMotLoad = MOTION0 Then

            cboResp.Items.Add("Surge")
            cboResp.Items.Add("Sway")
            cboResp.Items.Add("Heave")
            cboResp.Items.Add("Roll")
            cboResp.Items.Add("Pitch")
            cboResp.Items.Add("Yaw")
            cboResp.Items.Add("Rudder")
            cboResp.Items.Add("Stabilizer")

        ElseIf giMotLoad = MOTION1 Then

            AddComboItem(cboResp, 1, "Vertical")
            AddComboItem(cboResp, 2, "Lateral")
            AddComboItem(cboResp, 3, "Longitudinal")
            AddComboItem(cboResp, 4, "Relative Vertical")
            AddComboItem(cboResp, 5, "Port Tipping")
            AddComboItem(cboResp, 6, "Stdb Tipping")
            AddComboItem(cboResp, 7, "Fwd  Tipping")
            AddComboItem(cboResp, 8, "Aft  Tipping")
            AddComboItem(cboResp, 9, "Lat.  Force Est.")
            AddComboItem(cboResp, 10, "Long. Force Est.")
            ' VRQI appears only for giDataSource = SHIPMO6.
            If giDataSource = SHIPMO6 Then AddComboItem(cboResp, 11, "VRQI")

        ElseIf (giMotLoad = LOADS) And (giPlot = RAO) Then

            AddComboItem(cboResp, 1, "Horizontal Shear")
            AddComboItem(cboResp, 2, "Vertical Shear")
            AddComboItem(cboResp, 3, "Vertical Bending")
            AddComboItem(cboResp, 4, "Horizontal Bending")
            AddComboItem(cboResp, 5, "Torsional Moment")

        ElseIf (giMotLoad = LOADS) And ((giPlot = RMS) Or (giPlot = POLAR)) Then

            AddComboItem(cboResp, 1, "Horizontal Shear")
            AddComboItem(cboResp, 2, "Horizontal Shear Vel.")
            AddComboItem(cboResp, 3, "Vertical Shear")
            AddComboItem(cboResp, 4, "Vertical Shear Vel.")
            AddComboItem(cboResp, 5, "Torsional Moment")
            AddComboItem(cboResp, 6, "Torsional Velocity")
            AddComboItem(cboResp, 7, "Vertical Bending")
            AddComboItem(cboResp, 8, "Vertical Bending Vel.")
            AddComboItem(cboResp, 9, "Horizontal Bending")
            AddComboItem(cboResp, 10, "Horizontal Bending Vel.")

        Else
            ' In this case the combo is left empty.
            MsgBox("Error Value for FillResponse function")
        End If

    End Sub
    Friend Sub EnableCombos(ByVal bState As Boolean, Optional ByVal iPlotType As Integer = RAO)
        'Sets criteria combos Enabled property to bState value
        'iPlotType is sent from Polar and RMS bar charts to disable ADD buttons

        With frmMain
            .cboFreq.Enabled = bState
            .cboHead.Enabled = bState
            .cboPosition.Enabled = bState
            .cboResp.Enabled = bState
            .cboSeaState.Enabled = bState
            .cboSpeed.Enabled = bState
            .cboStation.Enabled = bState
            .cboTimeBase.Enabled = bState
            .cboXAxis.Enabled = bState
            .radNew.Enabled = bState
            ' Plot type POLAR turns off Add and Clear whatever bState is. STATIK turns off only
            ' Clear and leaves radAdd as it was.
            If iPlotType = POLAR Then
                .radAdd.Enabled = False
                .cmdClear.Enabled = False
            ElseIf iPlotType = STATIK Then
                .cmdClear.Enabled = False
            Else
                .radAdd.Enabled = bState
                .cmdClear.Enabled = bState
            End If


        End With

    End Sub

    Friend Sub FillHead()

        Dim i As Integer
        With frmMain

            .cboHead.Items.Clear()
            For i = 0 To giNsd - 1
                .cboHead.Items.Add(CStr(gfPsdir(i)))
            Next
            ' With giNsd = 0 the list stays empty and the failed selection is ignored inside
            ' SetComboItem.
            SetComboItem(.cboHead, 0)

        End With

    End Sub
    Friend Sub FillSeaState()

        Dim i As Integer
        With frmMain
            .cboSeaState.Items.Clear()

            For i = 0 To giNsea - 1
                .cboSeaState.Items.Add("h=" & gfHsw(i) & ", " & "t=" & gfTsw(i))
            Next
            SetComboItem(.cboSeaState, 0)

        End With

    End Sub
    ''' <summary>
    ''' Each bound is exclusive: 1.25 gives "4" and 1.249 gives "3". Negative heights give "0", and
    ''' anything from 14.0 up gives "9".
    ''' </summary>
    Friend Function SeaState(ByVal fHtSig As Single) As String
        'Finds Sea State number from wave height

        If fHtSig < 0.01 Then
            SeaState = "0"
        ElseIf fHtSig < 0.1 Then
            SeaState = "1"
        ElseIf fHtSig < 0.5 Then
            SeaState = "2"
        ElseIf fHtSig < 1.25 Then
            SeaState = "3"
        ElseIf fHtSig < 2.5 Then
            SeaState = "4"
        ElseIf fHtSig < 4.0 Then
            SeaState = "5"
        ElseIf fHtSig < 6.0 Then
            SeaState = "6"
        ElseIf fHtSig < 9.0 Then
            SeaState = "7"
        ElseIf fHtSig < 14.0 Then
            SeaState = "8"
        Else
            SeaState = "9"
        End If

    End Function
    Friend Sub FillSpeed()

        Dim i As Integer

        With frmMain
            .cboSpeed.Items.Clear()

            For i = 0 To giNsp - 1

                If giDataSource = SHIPMO6 Then
                    ' Speeds are evenly spaced, e.g. gfUkmin = 5, gfDuk = 5 gives 5, 10, 15 ...
                    .cboSpeed.Items.Add(CStr(gfUkmin + i * gfDuk))
                ElseIf giDataSource = SHIPMO7 Then
                    .cboSpeed.Items.Add(CStr(gfSpdKnot(i)))
                Else
                    ' Any other source leaves the combo empty with no selection.
                    Exit Sub
                End If

            Next
            SetComboItem(.cboSpeed, 0)

        End With

    End Sub
    ''' <summary>
    ''' ClearPositions always clears frmMain.cboPosition, not the argument, so the argument must be
    ''' that combo or its old items stay.
    ''' </summary>
    Friend Sub FillPositions(ByRef cboPosition As ComboBox)

        Dim i As Integer
        With frmMain
            'clear positions from combo
            ClearPositions(.cboPosition)

            If giMotLoad = LOADS Then
                For i = 0 To giNstLoad - 1
                    cboPosition.Items.Add("Station " & gfXstLoad(i))
                Next
            Else
                ' "CG" takes index 0, so "Position i" sits at index i.
                cboPosition.Items.Add("CG")
                For i = 1 To giNpos
                    cboPosition.Items.Add("Position " & i)
                Next
            End If
            SetComboItem(cboPosition, 0)
        End With

    End Sub
    Friend Sub ClearPositions(ByRef cboPosition As ComboBox)

        On Error Resume Next 'these lines are to delete all positions from the combo
        Dim i As Integer
        ' Indices are removed from the top down so the lower ones stay valid. Indices past the end
        ' raise errors that are ignored, and only the first 22 items are removed.
        gbIgnoreEvent = True
        For i = 21 To 0 Step -1
            cboPosition.Items.RemoveAt(i)
        Next
        ' Removing from the top down leaves only the first two X axis entries (the frequency
        ' choices), so every FillPositions call also trims the X axis list.
        frmMain.cboXAxis.Items.RemoveAt(4)
        frmMain.cboXAxis.Items.RemoveAt(3)
        frmMain.cboXAxis.Items.RemoveAt(2)
        gbIgnoreEvent = False
        On Error GoTo 0

    End Sub
    Friend Sub SetMenuSelections()
        'Enables menus, based on restart file data options
        'Fills X Axis combo

        With frmMain

            ' All menus are enabled first. The blocks below then disable them by source, and the
            ' load-data test runs last, so it overrides the earlier ones.
            .mnuRMSLoadShort.Enabled = True
            .mnuRMSLoadUni.Enabled = True
            .mnuRMSMotionShort.Enabled = True
            .mnuRMSMotionUni.Enabled = True
            .mnuPolarLoadShort.Enabled = True
            .mnuPolarLoadUni.Enabled = True
            .mnuPolarMotionShort.Enabled = True
            .mnuPolarMotionUni.Enabled = True
            .mnuRAOMotionMag.Enabled = True
            .mnuRAOMotionPhase.Enabled = True
            .mnuRAOLoadMag.Enabled = True
            .mnuRAOLoadPhase.Enabled = True
            .cboXAxis.Items.Clear()

            AddComboItem(.cboXAxis, 0, "Wave Frequency W")
            AddComboItem(.cboXAxis, 1, "Encounter Frequency We")
            SetComboItem(.cboXAxis, 0)

            If giDataSource = SHIPMO7 Then    'software source file
                ' A non-zero gfAngle keeps only the short-crested menus. Zero keeps only the
                ' unidirectional ones.
                If gfAngle <> 0 Then
                    .mnuPolarLoadUni.Enabled = False
                    .mnuPolarMotionUni.Enabled = False
                    .mnuRMSLoadUni.Enabled = False
                    .mnuRMSMotionUni.Enabled = False
                Else
                    .mnuPolarLoadShort.Enabled = False
                    .mnuPolarMotionShort.Enabled = False
                    .mnuRMSLoadShort.Enabled = False
                    .mnuRMSMotionShort.Enabled = False
                End If
                If glIspec > 4 Then 'for LAMP Multidirectional RAO files
                    .mnuPolarLoadUni.Text = "Loads at Positions - Directional Seas"
                    .mnuPolarMotionUni.Text = "Motions at Positions - Directional Seas"
                    .mnuRMSLoadUni.Text = "Loads at Positions - Directional Seas"
                    .mnuRMSMotionUni.Text = "Motions at Positions - Directional Seas"
                Else
                    .mnuPolarLoadUni.Text = "Loads at Positions - Unidirectional Seas"
                    .mnuPolarMotionUni.Text = "Motions at Positions - Unidirectional Seas"
                    .mnuRMSLoadUni.Text = "Loads at Positions - Unidirectional Seas"
                    .mnuRMSMotionUni.Text = "Motions at Positions - Unidirectional Seas"
                End If
                ' These entries exist only for giDataSource = SHIPMO7. ClearPositions removes them
                ' again.
                AddComboItem(.cboXAxis, 2, "WaveLength/ShipLength")
                AddComboItem(.cboXAxis, 3, "Non-Dim Wave Frequency")

                ' The match is exact after trimming and case-sensitive.
                If Trim(sSpectrum) = "REGULAR" Then 'Disable RMS menus if Regular Wave Input
                    .mnuRMSMotionUni.Enabled = False
                    .mnuRMSLoadUni.Enabled = False
                End If

            End If

            If (giDataSource = SHIPMO6) Or (giNstLoad = 0) Then 'software or source files that do not contain load data
                .mnuRAOLoadMag.Enabled = False
                .mnuRAOLoadPhase.Enabled = False
                .mnuRMSLoadUni.Enabled = False
                .mnuRMSLoadShort.Enabled = False
                .mnuPolarLoadUni.Enabled = False
                .mnuPolarLoadShort.Enabled = False
            End If

            .radAdd.Enabled = True
        End With

    End Sub
    ''' <summary>
    ''' Contains compares strings exactly, so a label already present is skipped. New items always
    ''' go to the end of the list.
    ''' </summary>
    Friend Sub AddComboItem(ByRef cboName As ComboBox, ByVal ItemNo As Integer, ByVal sLabel As String)
        'Adds item to combo, if item does not exist in combo

        If cboName.Items.Contains(sLabel) = False Then
            cboName.Items.Add(sLabel)

        End If

    End Sub
    Friend Sub RemoveComboItem(ByRef cboName As ComboBox, ByVal ItemNo As Integer)

        'this sub checks if selected text exists in combo, then removes the item
        Dim sSelect As String = cboName.SelectedText
        ' Nothing is removed unless the edit box has highlighted text and item ItemNo exists.
        If sSelect = "" Or ItemNo >= cboName.Items.Count Then Exit Sub
        cboName.Items.RemoveAt(ItemNo)

    End Sub

    Friend Sub SetComboItem(ByRef cboName As ComboBox, ByVal ItemNo As Integer)
        'Sets the selected item and the combo and ignores the ItemChanged Event

        On Error Resume Next
        ' The flag is raised only while SelectedIndex is set, so change handlers that test it can
        ' skip this selection. Because of On Error Resume Next, an out-of-range ItemNo (e.g. 0 on
        ' an empty list) is ignored and the flag is still cleared.
        gbIgnoreEvent = True
        cboName.SelectedIndex = ItemNo
        gbIgnoreEvent = False

    End Sub

    ''' <summary>
    ''' Without load data the combos keep whatever they held before.
    ''' </summary>
    Friend Sub FillLoadCombos()
        'if sel load combos - fills values for freq and station number
        'if notSet, combos are disabled

        If (giDataSource = SHIPMO6) Or (giNstLoad = 0) Then Exit Sub
        Dim i As Integer
        With frmMain
            .cboFreq.Items.Clear()
            .cboStation.Items.Clear()

            For i = 0 To giNstLoad - 1
                .cboStation.Items.Add("Station " & gfXstLoad(i))
            Next
            For i = 0 To giNw - 1
                .cboFreq.Items.Add(CStr(gfWmin + i * gfDw))
            Next

            SetComboItem(.cboFreq, 0)
            SetComboItem(.cboStation, 0)

        End With

    End Sub
    ''' <summary>
    ''' SetComboVis runs first and sets the other combos. Station and frequency are set afterwards.
    ''' </summary>
    Friend Sub SetLoadComboVis(ByVal State As Boolean)

        'sets visible state for freq and station criteria combos
        SetComboVis()

        With frmMain
            .cboStation.Visible = State
            .lblStation.Visible = State
            .cboFreq.Visible = State
            .lblFreq.Visible = State

        End With
    End Sub
    Friend Sub SetComboVis()
        'sets visible state for 8 criteria combos - called from SetLoadComboVis
        Dim bHead As Boolean
        Dim bSea As Boolean
        Dim bTime As Boolean

        With frmMain
            ' RAO plots show heading and X axis and hide sea state, position, spread and time
            ' base.
            If giPlot = RAO Then  'RAO Data
                bHead = True
                bSea = False
                bTime = False
            Else
                bHead = False
                bSea = True
                bTime = True

                If giMotLoad = LOADS Then   'Polar Load
                    bHead = True
                    bTime = False
                    ' For polar load plots the X axis list is replaced with heading and station
                    ' choices.
                    .cboXAxis.Items.Clear()
                    AddComboItem(.cboXAxis, 0, "Relative Heading")
                    AddComboItem(.cboXAxis, 1, "Station")

                    SetComboItem(.cboXAxis, 0)
                End If

            End If
            .cboHead.Visible = bHead
            .lblHead.Visible = bHead
            .lblHeadingUnits.Visible = bHead
            .cboXAxis.Visible = bHead
            .lblXAxis.Visible = bHead

            .cboSeaState.Visible = bSea
            .lblSeaState.Visible = bSea
            .cboPosition.Visible = bSea
            .lblPosition.Visible = bSea
            .txtSpread.Visible = bSea
            .lblSpread.Visible = bSea

            .cboTimeBase.Visible = bTime
            .lblTimeBase.Visible = bTime
            .lblTimeBaseUnits.Visible = bTime
            If giDataSource = SHIPMO7 Then    'software source file
                .txtSpread.Enabled = False

                ' With gfAngle = 0 the spread box stays hidden even when sea state is shown.
                If gfAngle = 0 Then
                    .txtSpread.Visible = False
                    .lblSpread.Visible = False
                End If
            Else
                .txtSpread.Enabled = True
            End If
            ' This runs last, so it hides the X axis even when bHead is True.
            If (giMotLoad = LOADS) And (giPlot = POLAR) Then       'disable X Axis combo if Load & RMS Bar Chart
                .cboXAxis.Visible = False
                .lblXAxis.Visible = False
            End If

        End With

    End Sub

    ''' <summary>
    ''' sChartTitle is Static, so flag values other than 0 and 1 return the previous title. Lines
    ''' are joined with CR LF.
    ''' </summary>
    Friend Function SetTitle(ByVal iFlag As Integer) As String
        'builds the title from the Chart Title and Subtitle
        'if flag = 0 then remove both lines from original title
        Static sChartTitle As String

        ' For bar charts the two text-box lines are put in front of the current chart header. Flag
        ' 0 does not clear the stored title here.
        If giPlot = POLAR Then
            If iFlag = 1 Then
                sChartTitle = frmMain.C1Chart1.Header.Text
                sChartTitle = frmMain.txtTitle1.Text & vbCrLf & frmMain.txtTitle2.Text & vbCrLf & sChartTitle
            End If
        Else

            If iFlag = 0 Then sChartTitle = ""
            If iFlag = 1 Then sChartTitle = frmMain.txtTitle1.Text & vbCrLf & frmMain.txtTitle2.Text
        End If

        Return sChartTitle
    End Function

    Friend Sub SetRmsControls(ByVal sName As String)
        'Manages the enabled state of Criteria combos, based on addition of
        'data to the plot, iPlotFlag (radAdd.Checked = True) and "sName" - name of the combo to leave
        'enabled - then enables checked Response Plot Type menu item

        With frmMain


            If .radAdd.Checked = True Then
                If sName <> "cboSpeed" Then .cboSpeed.Enabled = False
                If sName <> "cboResp" Then .cboResp.Enabled = False
                If sName <> "cboSeaState" Then .cboSeaState.Enabled = False
                If sName <> "cboPosition" Then .cboPosition.Enabled = False
                ' The menu names compared here are "menRmsMoSc" and "menRmsMoUs".
                If sName <> "menRmsMoSc" Then .mnuRMSMotionShort.Enabled = False
                If sName <> "menRmsMoUs" Then .mnuRMSMotionUni.Enabled = False

            Else

                'enable menus based on gfAngle value
                If gfAngle = 0 Then
                    .mnuRMSMotionUni.Enabled = True
                Else
                    .mnuRMSMotionShort.Enabled = True
                End If
                ' This comes after the gfAngle block so a regular-wave input turns the
                ' unidirectional menu back off.
                If Trim(sSpectrum) = "REGULAR" Then 'Disable RMS menus if Regular Wave Input
                    .mnuRMSMotionUni.Enabled = False
                    .mnuRMSLoadUni.Enabled = False
                End If

                .cboSpeed.Enabled = True
                .cboPosition.Enabled = True
                .cboSeaState.Enabled = True
                .cboResp.Enabled = True
            End If
        End With
    End Sub
    ''' <summary>
    ''' The Static labels keep their values between calls and are set only in the single-plot and
    ''' many-plot branches. The two-plot branch therefore builds its titles from labels stored by
    ''' earlier calls. Every criteria combo read here must have a selected item, or
    ''' SelectedItem.ToString fails.
    ''' </summary>
    Friend Sub SetRmsLegends(ByRef chrtMainChart As C1.Win.C1Chart.C1Chart)

        'called from cmdRms_cick
        'Adds labels based on Fixed Property Values that were not selected in the UI
        'RMS for 1 Criteria value - selected value is Y axis text
        'RMS for 2 Criteria values - non-selected values are part of label
        'RMS (Short-Crested) for 3 Criteria values - shows first set value
        'Sets Main Chart Header text to Y axis title for multiple plots

        Static sHeadLabel As String
        Static sPosLabel As String
        Static sSeaStLabel As String
        Static sSpeedLabel As String
        Dim sYAxisTitle As String
        Dim sUniShort As String = ""
        If giPlot <> POLAR Then chrtMainChart.Header.Text = ""

        sYAxisTitle = chrtMainChart.ChartArea.Axes("Y").Text

        If giUniShort = SHCREST Then sUniShort = "Short-Crested"
        If giUniShort = UNIDIR Then          'Unidirectional or Directional
            sUniShort = "Unidirectional"
            If glIspec > 4 Then sUniShort = "Directional"
        End If

        With chrtMainChart.ChartGroups(0)
            If glNPlots = 1 Then
                'for single RMS plot, Fixed Property values are part of the Y Axis title Text
                sYAxisTitle = frmMain.cboResp.SelectedItem.ToString & " "
                If giMotLoad = LOADS Then
                    sYAxisTitle = sLoadLabel(sYAxisTitle)

                Else
                    sYAxisTitle = sYAxisTitle & frmMain.cboTimeBase.SelectedItem.ToString
                    sYAxisTitle = sYAxisTitle & " (" & frmMain.lblTimeBaseUnits.Text & ") "
                End If
                ' Each single-plot call appends " at <speed> kt" to txtTitle2, e.g. "RMS Motions"
                ' becomes "RMS Motions at 10 kt". Repeated calls keep appending.
                sSpeedLabel = frmMain.cboSpeed.SelectedItem.ToString & " kt"
                sHeadLabel = frmMain.cboHead.SelectedItem.ToString & " deg"
                sSeaStLabel = frmMain.cboSeaState.SelectedItem.ToString
                sPosLabel = frmMain.cboPosition.SelectedItem.ToString

                .ChartData(0).Label = sSeaStLabel & ", " & sSpeedLabel
                chrtMainChart.ChartArea.Axes("Y").Text = sYAxisTitle

                'add sSpeedLabel to plot title
                frmMain.txtTitle2.Text = frmMain.txtTitle2.Text & " at " & sSpeedLabel
                If giPlot = POLAR Then
                    chrtMainChart.Header.Text = sYAxisTitle
                End If
            End If
            ' Each enabled combo overwrites txtTitle2 and the label of series 0, so when several
            ' are enabled the last one tested (heading) wins. For bar charts the giPlot = POLAR block
            ' then replaces them all.
            If glNPlots = 2 Then
                'if criteria combo is enabled, find the fixed property text and add it to 
                'GroupData Chart Label and Plot Title

                If frmMain.cboPosition.Enabled = True Then
                    If giMotLoad = LOADS Then frmMain.txtTitle2.Text = "RMS Loads in "
                    If giMotLoad <> LOADS Then frmMain.txtTitle2.Text = "RMS Motions in "
                    frmMain.txtTitle2.Text = frmMain.txtTitle2.Text & sUniShort & " Seas at " & sSpeedLabel & " with " & sSeaStLabel

                    .ChartData(0).Label = sPosLabel

                End If
                If frmMain.cboSpeed.Enabled = True Then
                    If giMotLoad = LOADS Then frmMain.txtTitle2.Text = "RMS Loads @ "
                    If giMotLoad <> LOADS Then frmMain.txtTitle2.Text = "RMS Motions @ "
                    frmMain.txtTitle2.Text = frmMain.txtTitle2.Text & sPosLabel & " in " & sUniShort & " Seas with " & sSeaStLabel

                    .ChartData(0).Label = sSpeedLabel
                End If
                If frmMain.cboSeaState.Enabled = True Then
                    If giMotLoad = LOADS Then frmMain.txtTitle2.Text = "RMS Loads @ "
                    If giMotLoad <> LOADS Then frmMain.txtTitle2.Text = "RMS Motions @ "
                    frmMain.txtTitle2.Text = frmMain.txtTitle2.Text & sPosLabel & " in " & sUniShort & " Seas at " & sSpeedLabel

                    .ChartData(0).Label = sSeaStLabel

                End If
                If frmMain.cboHead.Enabled = True Then
                    If giMotLoad = LOADS Then frmMain.txtTitle2.Text = "RMS Loads @ "
                    If giMotLoad <> LOADS Then frmMain.txtTitle2.Text = "RMS Motions @ "
                    frmMain.txtTitle2.Text = frmMain.txtTitle2.Text & sPosLabel & " in " & sUniShort & " Seas with " & sSeaStLabel & " at " & sSpeedLabel

                    .ChartData(0).Label = sHeadLabel
                End If
                If giPlot = POLAR Then
                    If giMotLoad = LOADS Then frmMain.txtTitle2.Text = "RMS Loads @ "
                    If giMotLoad <> LOADS Then frmMain.txtTitle2.Text = "RMS Motions @ "
                    frmMain.txtTitle2.Text = frmMain.txtTitle2.Text & sPosLabel & " in " & sUniShort & " Seas with " & sSeaStLabel
                    .ChartData(0).Label = sSpeedLabel
                End If
            End If
            ' This also runs when glNPlots = 2 and labels series 1, so a two-plot chart gets one
            ' label for each series.
            If glNPlots > 1 Then
                'for many plots, the label of the last item added
                'is set from the enabled criteria combo

                If giPlot = POLAR Then
                    If gbPolarSpd = False Then
                        ' The nth bar series is labelled with the nth speed in the list, e.g. the
                        ' third plot takes cboSpeed.Items(2). cboSpeed must hold at least glNPlots
                        ' items.
                        .ChartData(glNPlots - 1).Label = frmMain.cboSpeed.Items(glNPlots - 1).ToString & " kt"

                    Else
                        .ChartData(glNPlots - 1).Label = frmMain.cboSpeed.SelectedItem.ToString & " kt"
                    End If
                Else
                    ' This refreshes the Static labels from the current selections, so later calls
                    ' use these values.
                    sPosLabel = frmMain.cboPosition.SelectedItem.ToString
                    sSpeedLabel = frmMain.cboSpeed.SelectedItem.ToString & " kt"
                    sSeaStLabel = frmMain.cboSeaState.SelectedItem.ToString
                    sHeadLabel = frmMain.cboHead.SelectedItem.ToString & " deg"

                    If frmMain.cboPosition.Enabled = True Then .ChartData(glNPlots - 1).Label = sPosLabel
                    If frmMain.cboSpeed.Enabled = True Then .ChartData(glNPlots - 1).Label = sSpeedLabel
                    If frmMain.cboSeaState.Enabled = True Then .ChartData(glNPlots - 1).Label = sSeaStLabel
                    If frmMain.cboHead.Enabled = True Then .ChartData(glNPlots - 1).Label = sHeadLabel

                End If

            End If

        End With
    End Sub

End Module
