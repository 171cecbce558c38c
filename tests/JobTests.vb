Imports Shipmo.modShipmo

''' <summary>
''' One test a job of ../shared/JOBS.md, through frmMain's default instance.
''' </summary>
Public Class JobTests

    <Fact>
    Public Sub Start()
        Dim f As frmMain = StartPlotmo()
        Assert.Equal({"5", "10", "15"}, f.cboSpeed.Items.Cast(Of String)())
        Assert.Equal(NSD, f.cboHead.Items.Count)
        Assert.Equal("Stand-in ship, JONSWAP spectrum, spreading angle 0", Trim(f.txtTitle1.Text))
        Assert.Equal(1, SeriesCount(f))
        Assert.Equal("Surge, 5 kt, 0 deg", Series(f, 0).Label)
        For l As Integer = 0 To NW - 1
            Assert.Equal(0.2 + 0.1 * l, Series(f, 0).X(l), 5)
            Assert.Equal(Value(0, 0, 0, l, 0), Series(f, 0).Y(l), 3)
        Next l
    End Sub

End Class
