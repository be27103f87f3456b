Public Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Name and version come from the assembly; without a title the assembly name stands in.
        Dim title As String = My.Application.Info.Title
        If title = "" Then title = My.Application.Info.AssemblyName
        Me.Text = "About " & title
        LabelProductName.Text = title
        LabelVersion.Text = "Version " & My.Application.Info.Version.ToString
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
