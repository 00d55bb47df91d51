''' <summary>
''' Shows the product version when the form loads, closes on OK, and passes each link label's target
''' to the shell to open a web page or a prefilled email draft.
''' </summary>
Public Class EasyADAbout
    Private Sub About_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' ProductVersion is read from the assembly's version attributes, so this label changes
        ' only when those attributes are changed.
        lblVersion.Text = "Version: " & Application.ProductVersion
    End Sub

    Private Sub butOK_Click(sender As Object, e As EventArgs) Handles butOK.Click
        Me.Close()
    End Sub

    Private Sub VisitLorveNo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles VisitLorveNo.LinkClicked
        System.Diagnostics.Process.Start("https://www.lorveno.example/")
    End Sub

    Private Sub OrdersLorveNo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles OrdersLorveNo.LinkClicked
        System.Diagnostics.Process.Start("mailto:orders@lorveno.example?subject=EasyAD%20Pricing")
    End Sub
End Class
