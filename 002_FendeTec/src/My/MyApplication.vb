Namespace My
    ' The program's start: the evaluation notice, then the login; the main window opens only
    ' after a successful login.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.FendeTec.FormaMenuPrincipal
        End Sub

        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            FormaInicio.ShowDialog()
            If FormaLogin.ShowDialog() <> DialogResult.OK Then
                e.Cancel = True
            End If
        End Sub

    End Class
End Namespace
