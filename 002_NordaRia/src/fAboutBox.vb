''' <summary>
''' Fills the about dialog's labels from the application's info when the form loads, and closes the
''' form when the close button is clicked.
''' </summary>
Public Class fAboutBox

    Private Sub fAboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' These texts come from the assembly attributes.
        LabelProductName.Text = My.Application.Info.ProductName
        LabelVersion.Text = System.String.Format("버전 {0}", My.Application.Info.Version.ToString)
        LabelCopyright.Text = My.Application.Info.Copyright
    End Sub


    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
