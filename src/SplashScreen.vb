Public NotInheritable Class SplashScreen
    Private Sub SplashScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The condition always picks the empty string, so the label reads "v69".
        Me.Version.Text = "v" & "69" & If("0".Equals("0"), "", ".0")
    End Sub
End Class
