''' <summary>
''' Fills the About dialog when it loads with the product name, the assembly version and the Maps
''' API version held in Form1.apiVersion, and closes the dialog when OK is clicked.
''' </summary>
Public Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "About " & My.Application.Info.ProductName
        LabelProductName.Text = My.Application.Info.ProductName
        LabelVersion.Text = "Version " & My.Application.Info.Version.ToString()
        ' GoogleControl.Map_Idle keeps the version that the page reports.
        LabelApiVersion.Text = "Google Maps API version " & Form1.apiVersion
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
