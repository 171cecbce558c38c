''' <summary>
''' Starts Plotmo as it starts with no argument: the stand-in writes Shipmo7.bin beside the program
''' and a new default frmMain loads it.
''' </summary>
Module modTestHelpers

    Function StartPlotmo(Optional ByVal fAngle As Single = 0, Optional ByVal sSpectrum As String = "JONSWAP", _
                         Optional ByVal sOutSys As String = "METRIC", Optional ByVal fFlag As Single = 0) As frmMain
        Shipmo.modShipmo.WriteFile(IO.Path.Combine(Plotmo.My.MyProject.Application.Info.DirectoryPath, "Shipmo7.bin"), fAngle, sSpectrum, sOutSys, fFlag)
        Plotmo.My.MyProject.Forms.frmMain = Nothing
        Dim f As frmMain = Plotmo.My.MyProject.Forms.frmMain
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' A click as the user gives it: a check box toggles and raises Click.
    ''' </summary>
    Sub ClickOn(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Runs a step that may stop at a message box. A box still open after two seconds is closed, so
    ''' the test fails on its checks instead of waiting for a click.
    ''' </summary>
    Sub RunClosingMessageBoxes(ByVal f As frmMain, ByVal oStep As Action)
        Using t As New Timer With {.Interval = 2000}
            AddHandler t.Tick, Sub()
                                   For Each o As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                       If o IsNot f Then o.Close()
                                   Next
                               End Sub
            t.Start()
            oStep()
        End Using
    End Sub

    Function Series(ByVal f As frmMain, ByVal i As Integer) As C1.Win.C1Chart.ChartDataSeries
        Return f.C1Chart1.ChartGroups(0).ChartData(i)
    End Function

    Function SeriesCount(ByVal f As frmMain) As Integer
        Return f.C1Chart1.ChartGroups(0).ChartData.SeriesList.Count
    End Function

    Function Axis(ByVal f As frmMain, ByVal sName As String) As C1.Win.C1Chart.Axis
        Return f.C1Chart1.ChartArea.Axes(sName)
    End Function

End Module
