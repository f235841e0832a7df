' Shows the splash form as soon as the application raises its Startup event.
Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            My.Forms.frmSplash.Show()
        End Sub

    End Class

End Namespace
