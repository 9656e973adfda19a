' On load, shows LicInfo in the text box and the version string in the label.
Partial Public Class SplashScreen

    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        txtInfo.Text = LicInfo
        lblVersion.Text = "Version: " & GetVersionString()

    End Sub

End Class
