Public Class FormAbout

    Private Sub FormAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Name and version come from the assembly.
        LabelProduct.Text = My.Application.Info.ProductName & " " & My.Application.Info.Version.ToString()
        ' The maker line is the part of the main window's title after " - ".
        LabelMaker.Text = Form1.Text.Substring(Form1.Text.IndexOf(" - ") + 3)
    End Sub

    Private Sub ButtonOk_Click(sender As Object, e As EventArgs) Handles ButtonOk.Click
        Close()
    End Sub

End Class
