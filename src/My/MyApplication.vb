' Hooks the application framework's Startup and Shutdown events with handlers that currently do
' nothing.
Imports Microsoft.VisualBasic.ApplicationServices

Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Runs before the startup form is created; setting e.Cancel ends the application.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As StartupEventArgs) Handles Me.Startup
        End Sub

        Private Sub MyApplication_Shutdown(sender As Object, e As EventArgs) Handles Me.Shutdown
        End Sub
    End Class
End Namespace
