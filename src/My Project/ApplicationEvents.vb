Namespace My

    Partial Friend Class MyApplication

        ' The login comes first: MDIMenuPrinMileRo_Load ends the program unless it set LoginSis.
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            frmLogin.ShowDialog()
        End Sub

    End Class

End Namespace
