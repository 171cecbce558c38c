<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.mnuPlotmo = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFilePrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRAO = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRAOMotionMag = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRAOMotionPhase = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuRAOLoadMag = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRAOLoadPhase = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRMS = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRMSMotionUni = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRMSMotionShort = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuRMSLoadUni = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRMSLoadShort = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPolar = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPolarMotionUni = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPolarMotionShort = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPolarLoadUni = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPolarLoadShort = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuStatic = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpContents = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpSearch = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.dlgPrint = New System.Windows.Forms.PrintDialog
        Me.txtTitle1 = New System.Windows.Forms.TextBox
        Me.txtTitle2 = New System.Windows.Forms.TextBox
        Me.lblStaConv = New System.Windows.Forms.Label
        Me.lblResp = New System.Windows.Forms.Label
        Me.cboResp = New System.Windows.Forms.ComboBox
        Me.lblPosition = New System.Windows.Forms.Label
        Me.cboPosition = New System.Windows.Forms.ComboBox
        Me.lblSpeed = New System.Windows.Forms.Label
        Me.cboSpeed = New System.Windows.Forms.ComboBox
        Me.lblSpeedUnits = New System.Windows.Forms.Label
        Me.lblSeaState = New System.Windows.Forms.Label
        Me.cboSeaState = New System.Windows.Forms.ComboBox
        Me.lblStation = New System.Windows.Forms.Label
        Me.cboStation = New System.Windows.Forms.ComboBox
        Me.lblHead = New System.Windows.Forms.Label
        Me.cboHead = New System.Windows.Forms.ComboBox
        Me.lblHeadingUnits = New System.Windows.Forms.Label
        Me.lblTimeBase = New System.Windows.Forms.Label
        Me.cboTimeBase = New System.Windows.Forms.ComboBox
        Me.lblTimeBaseUnits = New System.Windows.Forms.Label
        Me.lblFreq = New System.Windows.Forms.Label
        Me.cboFreq = New System.Windows.Forms.ComboBox
        Me.lblSpread = New System.Windows.Forms.Label
        Me.txtSpread = New System.Windows.Forms.TextBox
        Me.lblXAxis = New System.Windows.Forms.Label
        Me.cboXAxis = New System.Windows.Forms.ComboBox
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.cmdClear = New System.Windows.Forms.Button
        Me.C1Chart1 = New C1.Win.C1Chart.C1Chart
        Me.lblRAOWarn = New System.Windows.Forms.Label
        Me.radNew = New System.Windows.Forms.CheckBox
        Me.radAdd = New System.Windows.Forms.CheckBox
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.mnuPlotmo.SuspendLayout()
        CType(Me.C1Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuPlotmo
        '
        Me.mnuPlotmo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuRAO, Me.mnuRMS, Me.mnuPolar, Me.mnuStatic, Me.mnuHelp})
        Me.mnuPlotmo.Location = New System.Drawing.Point(0, 0)
        Me.mnuPlotmo.Name = "mnuPlotmo"
        Me.mnuPlotmo.Size = New System.Drawing.Size(1234, 24)
        Me.mnuPlotmo.TabIndex = 0
        Me.mnuPlotmo.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileOpen, Me.ToolStripMenuItem1, Me.mnuFilePrint, Me.mnuFileCopy, Me.ToolStripMenuItem2, Me.mnuFileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "File"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Name = "mnuFileOpen"
        Me.mnuFileOpen.Size = New System.Drawing.Size(177, 22)
        Me.mnuFileOpen.Text = "Open"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(174, 6)
        '
        'mnuFilePrint
        '
        Me.mnuFilePrint.Name = "mnuFilePrint"
        Me.mnuFilePrint.Size = New System.Drawing.Size(177, 22)
        Me.mnuFilePrint.Text = "Print"
        '
        'mnuFileCopy
        '
        Me.mnuFileCopy.Name = "mnuFileCopy"
        Me.mnuFileCopy.Size = New System.Drawing.Size(177, 22)
        Me.mnuFileCopy.Text = "Copy to Clipboard.."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(174, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(177, 22)
        Me.mnuFileExit.Text = "Exit"
        '
        'mnuRAO
        '
        Me.mnuRAO.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRAOMotionMag, Me.mnuRAOMotionPhase, Me.ToolStripMenuItem3, Me.mnuRAOLoadMag, Me.mnuRAOLoadPhase})
        Me.mnuRAO.Name = "mnuRAO"
        Me.mnuRAO.Size = New System.Drawing.Size(51, 20)
        Me.mnuRAO.Text = "RAO's"
        '
        'mnuRAOMotionMag
        '
        Me.mnuRAOMotionMag.Name = "mnuRAOMotionMag"
        Me.mnuRAOMotionMag.Size = New System.Drawing.Size(209, 22)
        Me.mnuRAOMotionMag.Text = "Motion RAO - Magnitude"
        '
        'mnuRAOMotionPhase
        '
        Me.mnuRAOMotionPhase.Name = "mnuRAOMotionPhase"
        Me.mnuRAOMotionPhase.Size = New System.Drawing.Size(209, 22)
        Me.mnuRAOMotionPhase.Text = "Motion RAO - Phase"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(206, 6)
        '
        'mnuRAOLoadMag
        '
        Me.mnuRAOLoadMag.Name = "mnuRAOLoadMag"
        Me.mnuRAOLoadMag.Size = New System.Drawing.Size(209, 22)
        Me.mnuRAOLoadMag.Text = "Load RAO - Magnitude"
        '
        'mnuRAOLoadPhase
        '
        Me.mnuRAOLoadPhase.Name = "mnuRAOLoadPhase"
        Me.mnuRAOLoadPhase.Size = New System.Drawing.Size(209, 22)
        Me.mnuRAOLoadPhase.Text = "Load RAO - Phase"
        '
        'mnuRMS
        '
        Me.mnuRMS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRMSMotionUni, Me.mnuRMSMotionShort, Me.ToolStripMenuItem4, Me.mnuRMSLoadUni, Me.mnuRMSLoadShort})
        Me.mnuRMS.Name = "mnuRMS"
        Me.mnuRMS.Size = New System.Drawing.Size(43, 20)
        Me.mnuRMS.Text = "RMS"
        '
        'mnuRMSMotionUni
        '
        Me.mnuRMSMotionUni.Name = "mnuRMSMotionUni"
        Me.mnuRMSMotionUni.Size = New System.Drawing.Size(293, 22)
        Me.mnuRMSMotionUni.Text = "Motions at Positions - Unidirectional Seas"
        '
        'mnuRMSMotionShort
        '
        Me.mnuRMSMotionShort.Name = "mnuRMSMotionShort"
        Me.mnuRMSMotionShort.Size = New System.Drawing.Size(293, 22)
        Me.mnuRMSMotionShort.Text = "Motions at Positions - Short-Crested Seas"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(290, 6)
        '
        'mnuRMSLoadUni
        '
        Me.mnuRMSLoadUni.Name = "mnuRMSLoadUni"
        Me.mnuRMSLoadUni.Size = New System.Drawing.Size(293, 22)
        Me.mnuRMSLoadUni.Text = "Loads at Positions - Unidirectional Seas"
        '
        'mnuRMSLoadShort
        '
        Me.mnuRMSLoadShort.Name = "mnuRMSLoadShort"
        Me.mnuRMSLoadShort.Size = New System.Drawing.Size(293, 22)
        Me.mnuRMSLoadShort.Text = "Loads at Positions - Short-Crested Seas"
        '
        'mnuPolar
        '
        Me.mnuPolar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPolarMotionUni, Me.mnuPolarMotionShort, Me.ToolStripMenuItem5, Me.mnuPolarLoadUni, Me.mnuPolarLoadShort})
        Me.mnuPolar.Name = "mnuPolar"
        Me.mnuPolar.Size = New System.Drawing.Size(46, 20)
        Me.mnuPolar.Text = "Polar"
        '
        'mnuPolarMotionUni
        '
        Me.mnuPolarMotionUni.Name = "mnuPolarMotionUni"
        Me.mnuPolarMotionUni.Size = New System.Drawing.Size(293, 22)
        Me.mnuPolarMotionUni.Text = "Motions at Positions - Unidirectional Seas"
        '
        'mnuPolarMotionShort
        '
        Me.mnuPolarMotionShort.Name = "mnuPolarMotionShort"
        Me.mnuPolarMotionShort.Size = New System.Drawing.Size(293, 22)
        Me.mnuPolarMotionShort.Text = "Motions at Positions - Short-Crested Seas"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(290, 6)
        '
        'mnuPolarLoadUni
        '
        Me.mnuPolarLoadUni.Name = "mnuPolarLoadUni"
        Me.mnuPolarLoadUni.Size = New System.Drawing.Size(293, 22)
        Me.mnuPolarLoadUni.Text = "Loads at Positions - Unidirectional Seas"
        '
        'mnuPolarLoadShort
        '
        Me.mnuPolarLoadShort.Name = "mnuPolarLoadShort"
        Me.mnuPolarLoadShort.Size = New System.Drawing.Size(293, 22)
        Me.mnuPolarLoadShort.Text = "Loads at Positions - Short-Crested Seas"
        '
        'mnuStatic
        '
        Me.mnuStatic.Name = "mnuStatic"
        Me.mnuStatic.Size = New System.Drawing.Size(48, 20)
        Me.mnuStatic.Text = "Static"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpContents, Me.mnuHelpSearch, Me.ToolStripMenuItem6, Me.mnuHelpAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "Help"
        '
        'mnuHelpContents
        '
        Me.mnuHelpContents.Name = "mnuHelpContents"
        Me.mnuHelpContents.Size = New System.Drawing.Size(180, 22)
        Me.mnuHelpContents.Text = "Contents"
        '
        'mnuHelpSearch
        '
        Me.mnuHelpSearch.Name = "mnuHelpSearch"
        Me.mnuHelpSearch.Size = New System.Drawing.Size(180, 22)
        Me.mnuHelpSearch.Text = "Search for Help On.."
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(177, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(180, 22)
        Me.mnuHelpAbout.Text = "About PlotmoPC"
        '
        'dlgPrint
        '
        Me.dlgPrint.UseEXDialog = True
        '
        'txtTitle1
        '
        Me.txtTitle1.Location = New System.Drawing.Point(160, 31)
        Me.txtTitle1.Name = "txtTitle1"
        Me.txtTitle1.Size = New System.Drawing.Size(308, 20)
        Me.txtTitle1.TabIndex = 1
        '
        'txtTitle2
        '
        Me.txtTitle2.Location = New System.Drawing.Point(160, 57)
        Me.txtTitle2.Name = "txtTitle2"
        Me.txtTitle2.Size = New System.Drawing.Size(308, 20)
        Me.txtTitle2.TabIndex = 1
        '
        'lblStaConv
        '
        Me.lblStaConv.AutoSize = True
        Me.lblStaConv.Location = New System.Drawing.Point(485, 35)
        Me.lblStaConv.Name = "lblStaConv"
        Me.lblStaConv.Size = New System.Drawing.Size(80, 13)
        Me.lblStaConv.TabIndex = 2
        Me.lblStaConv.Text = "(Station 0 = FP)"
        '
        'lblResp
        '
        Me.lblResp.AutoSize = True
        Me.lblResp.Location = New System.Drawing.Point(14, 87)
        Me.lblResp.Name = "lblResp"
        Me.lblResp.Size = New System.Drawing.Size(55, 13)
        Me.lblResp.TabIndex = 3
        Me.lblResp.Text = "Response"
        '
        'cboResp
        '
        Me.cboResp.FormattingEnabled = True
        Me.cboResp.Location = New System.Drawing.Point(17, 109)
        Me.cboResp.Name = "cboResp"
        Me.cboResp.Size = New System.Drawing.Size(144, 21)
        Me.cboResp.TabIndex = 4
        Me.cboResp.Text = "Combo1"
        '
        'lblPosition
        '
        Me.lblPosition.AutoSize = True
        Me.lblPosition.Location = New System.Drawing.Point(14, 139)
        Me.lblPosition.Name = "lblPosition"
        Me.lblPosition.Size = New System.Drawing.Size(44, 13)
        Me.lblPosition.TabIndex = 3
        Me.lblPosition.Text = "Position"
        '
        'cboPosition
        '
        Me.cboPosition.FormattingEnabled = True
        Me.cboPosition.Location = New System.Drawing.Point(17, 161)
        Me.cboPosition.Name = "cboPosition"
        Me.cboPosition.Size = New System.Drawing.Size(143, 21)
        Me.cboPosition.TabIndex = 4
        Me.cboPosition.Text = "Combo1"
        '
        'lblSpeed
        '
        Me.lblSpeed.AutoSize = True
        Me.lblSpeed.Location = New System.Drawing.Point(14, 194)
        Me.lblSpeed.Name = "lblSpeed"
        Me.lblSpeed.Size = New System.Drawing.Size(38, 13)
        Me.lblSpeed.TabIndex = 3
        Me.lblSpeed.Text = "Speed"
        '
        'cboSpeed
        '
        Me.cboSpeed.FormattingEnabled = True
        Me.cboSpeed.Location = New System.Drawing.Point(17, 216)
        Me.cboSpeed.Name = "cboSpeed"
        Me.cboSpeed.Size = New System.Drawing.Size(94, 21)
        Me.cboSpeed.TabIndex = 4
        '
        'lblSpeedUnits
        '
        Me.lblSpeedUnits.AutoSize = True
        Me.lblSpeedUnits.Location = New System.Drawing.Point(124, 220)
        Me.lblSpeedUnits.Name = "lblSpeedUnits"
        Me.lblSpeedUnits.Size = New System.Drawing.Size(34, 13)
        Me.lblSpeedUnits.TabIndex = 5
        Me.lblSpeedUnits.Text = "Knots"
        '
        'lblSeaState
        '
        Me.lblSeaState.AutoSize = True
        Me.lblSeaState.Location = New System.Drawing.Point(14, 248)
        Me.lblSeaState.Name = "lblSeaState"
        Me.lblSeaState.Size = New System.Drawing.Size(78, 13)
        Me.lblSeaState.TabIndex = 3
        Me.lblSeaState.Text = "Sea Conditions"
        '
        'cboSeaState
        '
        Me.cboSeaState.FormattingEnabled = True
        Me.cboSeaState.Location = New System.Drawing.Point(17, 270)
        Me.cboSeaState.Name = "cboSeaState"
        Me.cboSeaState.Size = New System.Drawing.Size(94, 21)
        Me.cboSeaState.TabIndex = 4
        '
        'lblStation
        '
        Me.lblStation.AutoSize = True
        Me.lblStation.Location = New System.Drawing.Point(17, 248)
        Me.lblStation.Name = "lblStation"
        Me.lblStation.Size = New System.Drawing.Size(40, 13)
        Me.lblStation.TabIndex = 3
        Me.lblStation.Text = "Station"
        '
        'cboStation
        '
        Me.cboStation.FormattingEnabled = True
        Me.cboStation.Location = New System.Drawing.Point(21, 270)
        Me.cboStation.Name = "cboStation"
        Me.cboStation.Size = New System.Drawing.Size(94, 21)
        Me.cboStation.TabIndex = 4
        '
        'lblHead
        '
        Me.lblHead.AutoSize = True
        Me.lblHead.Location = New System.Drawing.Point(14, 301)
        Me.lblHead.Name = "lblHead"
        Me.lblHead.Size = New System.Drawing.Size(47, 13)
        Me.lblHead.TabIndex = 3
        Me.lblHead.Text = "Heading"
        '
        'cboHead
        '
        Me.cboHead.FormattingEnabled = True
        Me.cboHead.Location = New System.Drawing.Point(17, 323)
        Me.cboHead.Name = "cboHead"
        Me.cboHead.Size = New System.Drawing.Size(94, 21)
        Me.cboHead.TabIndex = 4
        '
        'lblHeadingUnits
        '
        Me.lblHeadingUnits.AutoSize = True
        Me.lblHeadingUnits.Location = New System.Drawing.Point(124, 327)
        Me.lblHeadingUnits.Name = "lblHeadingUnits"
        Me.lblHeadingUnits.Size = New System.Drawing.Size(47, 13)
        Me.lblHeadingUnits.TabIndex = 5
        Me.lblHeadingUnits.Text = "Degrees"
        '
        'lblTimeBase
        '
        Me.lblTimeBase.AutoSize = True
        Me.lblTimeBase.Location = New System.Drawing.Point(18, 301)
        Me.lblTimeBase.Name = "lblTimeBase"
        Me.lblTimeBase.Size = New System.Drawing.Size(53, 13)
        Me.lblTimeBase.TabIndex = 3
        Me.lblTimeBase.Text = "Timebase"
        '
        'cboTimeBase
        '
        Me.cboTimeBase.FormattingEnabled = True
        Me.cboTimeBase.Items.AddRange(New Object() {"Displacement", "Velocity", "Acceleration", "Acceleration/Sec"})
        Me.cboTimeBase.Location = New System.Drawing.Point(22, 323)
        Me.cboTimeBase.Name = "cboTimeBase"
        Me.cboTimeBase.Size = New System.Drawing.Size(94, 21)
        Me.cboTimeBase.TabIndex = 4
        Me.cboTimeBase.Text = "Combo1"
        '
        'lblTimeBaseUnits
        '
        Me.lblTimeBaseUnits.AutoSize = True
        Me.lblTimeBaseUnits.Location = New System.Drawing.Point(130, 328)
        Me.lblTimeBaseUnits.Name = "lblTimeBaseUnits"
        Me.lblTimeBaseUnits.Size = New System.Drawing.Size(39, 13)
        Me.lblTimeBaseUnits.TabIndex = 5
        Me.lblTimeBaseUnits.Text = "Meters"
        '
        'lblFreq
        '
        Me.lblFreq.AutoSize = True
        Me.lblFreq.Location = New System.Drawing.Point(14, 356)
        Me.lblFreq.Name = "lblFreq"
        Me.lblFreq.Size = New System.Drawing.Size(57, 13)
        Me.lblFreq.TabIndex = 3
        Me.lblFreq.Text = "Frequency"
        '
        'cboFreq
        '
        Me.cboFreq.FormattingEnabled = True
        Me.cboFreq.Location = New System.Drawing.Point(17, 378)
        Me.cboFreq.Name = "cboFreq"
        Me.cboFreq.Size = New System.Drawing.Size(94, 21)
        Me.cboFreq.TabIndex = 4
        '
        'lblSpread
        '
        Me.lblSpread.Location = New System.Drawing.Point(11, 374)
        Me.lblSpread.Name = "lblSpread"
        Me.lblSpread.Size = New System.Drawing.Size(91, 33)
        Me.lblSpread.TabIndex = 6
        Me.lblSpread.Text = "Short Crested Spreading Angle"
        '
        'txtSpread
        '
        Me.txtSpread.Location = New System.Drawing.Point(114, 377)
        Me.txtSpread.Name = "txtSpread"
        Me.txtSpread.Size = New System.Drawing.Size(83, 20)
        Me.txtSpread.TabIndex = 7
        '
        'lblXAxis
        '
        Me.lblXAxis.AutoSize = True
        Me.lblXAxis.Location = New System.Drawing.Point(14, 412)
        Me.lblXAxis.Name = "lblXAxis"
        Me.lblXAxis.Size = New System.Drawing.Size(36, 13)
        Me.lblXAxis.TabIndex = 3
        Me.lblXAxis.Text = "X-Axis"
        '
        'cboXAxis
        '
        Me.cboXAxis.FormattingEnabled = True
        Me.cboXAxis.Location = New System.Drawing.Point(17, 434)
        Me.cboXAxis.Name = "cboXAxis"
        Me.cboXAxis.Size = New System.Drawing.Size(225, 21)
        Me.cboXAxis.TabIndex = 4
        Me.cboXAxis.Text = "Combo1"
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(17, 561)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(75, 23)
        Me.cmdExit.TabIndex = 8
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(98, 561)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(75, 23)
        Me.cmdPrint.TabIndex = 8
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'cmdClear
        '
        Me.cmdClear.Location = New System.Drawing.Point(183, 561)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(75, 23)
        Me.cmdClear.TabIndex = 8
        Me.cmdClear.Text = "Clear"
        Me.cmdClear.UseVisualStyleBackColor = True
        '
        'C1Chart1
        '
        Me.C1Chart1.Location = New System.Drawing.Point(361, 89)
        Me.C1Chart1.Name = "C1Chart1"
        Me.C1Chart1.PropBag = resources.GetString("C1Chart1.PropBag")
        Me.C1Chart1.Size = New System.Drawing.Size(844, 495)
        Me.C1Chart1.TabIndex = 10
        '
        'lblRAOWarn
        '
        Me.lblRAOWarn.AutoSize = True
        Me.lblRAOWarn.Location = New System.Drawing.Point(358, 596)
        Me.lblRAOWarn.Name = "lblRAOWarn"
        Me.lblRAOWarn.Size = New System.Drawing.Size(337, 13)
        Me.lblRAOWarn.TabIndex = 11
        Me.lblRAOWarn.Text = "NOTE: RAO's values are based upon the first sea state calculated for."
        '
        'radNew
        '
        Me.radNew.AutoSize = True
        Me.radNew.Location = New System.Drawing.Point(47, 526)
        Me.radNew.Name = "radNew"
        Me.radNew.Size = New System.Drawing.Size(69, 17)
        Me.radNew.TabIndex = 13
        Me.radNew.Text = "New Plot"
        Me.radNew.UseVisualStyleBackColor = True
        '
        'radAdd
        '
        Me.radAdd.AutoSize = True
        Me.radAdd.Location = New System.Drawing.Point(141, 526)
        Me.radAdd.Name = "radAdd"
        Me.radAdd.Size = New System.Drawing.Size(65, 17)
        Me.radAdd.TabIndex = 14
        Me.radAdd.Text = "Add plot"
        Me.radAdd.UseVisualStyleBackColor = True
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Multiselect = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1234, 621)
        Me.Controls.Add(Me.radAdd)
        Me.Controls.Add(Me.radNew)
        Me.Controls.Add(Me.lblRAOWarn)
        Me.Controls.Add(Me.C1Chart1)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.txtSpread)
        Me.Controls.Add(Me.lblSpread)
        Me.Controls.Add(Me.lblTimeBaseUnits)
        Me.Controls.Add(Me.lblHeadingUnits)
        Me.Controls.Add(Me.lblSpeedUnits)
        Me.Controls.Add(Me.cboTimeBase)
        Me.Controls.Add(Me.lblTimeBase)
        Me.Controls.Add(Me.cboHead)
        Me.Controls.Add(Me.lblHead)
        Me.Controls.Add(Me.cboSpeed)
        Me.Controls.Add(Me.lblSpeed)
        Me.Controls.Add(Me.cboStation)
        Me.Controls.Add(Me.lblStation)
        Me.Controls.Add(Me.cboXAxis)
        Me.Controls.Add(Me.lblXAxis)
        Me.Controls.Add(Me.cboFreq)
        Me.Controls.Add(Me.lblFreq)
        Me.Controls.Add(Me.cboSeaState)
        Me.Controls.Add(Me.lblSeaState)
        Me.Controls.Add(Me.cboPosition)
        Me.Controls.Add(Me.lblPosition)
        Me.Controls.Add(Me.cboResp)
        Me.Controls.Add(Me.lblResp)
        Me.Controls.Add(Me.lblStaConv)
        Me.Controls.Add(Me.txtTitle2)
        Me.Controls.Add(Me.txtTitle1)
        Me.Controls.Add(Me.mnuPlotmo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuPlotmo
        Me.MaximumSize = New System.Drawing.Size(1600, 900)
        Me.Name = "frmMain"
        Me.Text = "PlotmoPC v3.0"
        Me.mnuPlotmo.ResumeLayout(False)
        Me.mnuPlotmo.PerformLayout()
        CType(Me.C1Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuPlotmo As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFilePrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRAO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRMS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPolar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStatic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dlgPrint As System.Windows.Forms.PrintDialog
    Friend WithEvents mnuRAOMotionMag As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRAOMotionPhase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRAOLoadMag As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRAOLoadPhase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRMSMotionUni As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRMSMotionShort As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRMSLoadUni As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRMSLoadShort As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPolarMotionUni As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPolarMotionShort As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPolarLoadUni As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPolarLoadShort As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpContents As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtTitle1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTitle2 As System.Windows.Forms.TextBox
    Friend WithEvents lblStaConv As System.Windows.Forms.Label
    Friend WithEvents lblResp As System.Windows.Forms.Label
    Friend WithEvents cboResp As System.Windows.Forms.ComboBox
    Friend WithEvents lblPosition As System.Windows.Forms.Label
    Friend WithEvents cboPosition As System.Windows.Forms.ComboBox
    Friend WithEvents lblSpeed As System.Windows.Forms.Label
    Friend WithEvents cboSpeed As System.Windows.Forms.ComboBox
    Friend WithEvents lblSpeedUnits As System.Windows.Forms.Label
    Friend WithEvents lblSeaState As System.Windows.Forms.Label
    Friend WithEvents cboSeaState As System.Windows.Forms.ComboBox
    Friend WithEvents lblStation As System.Windows.Forms.Label
    Friend WithEvents cboStation As System.Windows.Forms.ComboBox
    Friend WithEvents lblHead As System.Windows.Forms.Label
    Friend WithEvents cboHead As System.Windows.Forms.ComboBox
    Friend WithEvents lblHeadingUnits As System.Windows.Forms.Label
    Friend WithEvents lblTimeBase As System.Windows.Forms.Label
    Friend WithEvents cboTimeBase As System.Windows.Forms.ComboBox
    Friend WithEvents lblTimeBaseUnits As System.Windows.Forms.Label
    Friend WithEvents lblFreq As System.Windows.Forms.Label
    Friend WithEvents cboFreq As System.Windows.Forms.ComboBox
    Friend WithEvents lblSpread As System.Windows.Forms.Label
    Friend WithEvents txtSpread As System.Windows.Forms.TextBox
    Friend WithEvents lblXAxis As System.Windows.Forms.Label
    Friend WithEvents cboXAxis As System.Windows.Forms.ComboBox
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents C1Chart1 As C1.Win.C1Chart.C1Chart
    Friend WithEvents lblRAOWarn As System.Windows.Forms.Label
    Friend WithEvents radNew As System.Windows.Forms.CheckBox
    Friend WithEvents radAdd As System.Windows.Forms.CheckBox
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument

End Class
