Public Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The title and version come from the assembly, not typed in here.
        Me.Text = "About " & My.Application.Info.Title
        Me.LabelTitle.Text = My.Application.Info.Title
        Me.LabelVersion.Text = "Version " & My.Application.Info.Version.ToString()
    End Sub
End Class
