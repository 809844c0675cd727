Public Class fmAbout

    Private Sub fmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The name and version come from the program's assembly.
        With GetType(fmAbout).Assembly.GetName()
            lblProduct.Text = .Name
            lblVersion.Text = "Version " & .Version.ToString
        End With
    End Sub

End Class
