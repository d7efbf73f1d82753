Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Название, версия и описание берутся из сведений о сборке (XMLforOMS.vbproj)
        Me.Text = "О программе " & My.Application.Info.ProductName
        LabelProductName.Text = My.Application.Info.ProductName
        LabelVersion.Text = "Версия " & My.Application.Info.Version.ToString
        LabelDescription.Text = My.Application.Info.Description
    End Sub
End Class
