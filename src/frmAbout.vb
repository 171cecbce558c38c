''' <summary>
''' Help > About: the program's name and version; OK closes it.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblProduct.Text = Application.ProductName
        lblVersion.Text = "Version " & Application.ProductVersion

    End Sub

End Class
