Imports System.Reflection

Partial Public NotInheritable Class EasyADSplash

    ''' <summary>
    ''' Runs on Load, so the labels hold assembly values before the splash first paints.
    ''' </summary>
    Private Sub EasyADSplash_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Set up the dialog text at runtime according to the application's assembly information.  
        Version.Text = System.Windows.Forms.Application.ProductVersion
        Copyright.Text = My.Application.Info.Copyright

    End Sub
End Class
