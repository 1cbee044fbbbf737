''' <summary>
''' Shows a fixed version string on the splash form when it loads.
''' </summary>
Public NotInheritable Class SplashScreen
    Private Sub SplashScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Hard-coded text replaces whatever the label held before.
        Me.Version.Text = "v69"
    End Sub
End Class
