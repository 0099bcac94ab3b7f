Namespace My

    Partial Friend Class MyApplication

        ' Mono's WinForms starts a Forms timer enabled before the message loop runs only when a
        ' window is activated, and fires timers only once the main form has loaded; frmBackup stays
        ' hidden (not loaded) until Show.txt shows it. So under Mono the loop holds no main form
        ' until frmBackup's window is created, and its timers are started again once the loop runs.
        ' Mono recreates a shown window whose ShowInTaskbar changes, running Load again and leaving
        ' the first window on screen, so the form's Load finds it already False.
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            If Type.GetType("Mono.Runtime") IsNot Nothing Then AddHandler System.Windows.Forms.Application.Idle, AddressOf StartHiddenTimers : frmBackup.ShowInTaskbar = False
        End Sub

        Private Sub StartHiddenTimers(ByVal sender As Object, ByVal e As EventArgs)
            RemoveHandler System.Windows.Forms.Application.Idle, AddressOf StartHiddenTimers
            If Not frmBackup.IsHandleCreated Then
                ApplicationContext.MainForm = Nothing
                AddHandler frmBackup.HandleCreated, Sub() ApplicationContext.MainForm = frmBackup
            End If
            For Each t As Timer In New Timer() {frmBackup.Timer1, frmBackup.Timer2}
                If t.Enabled Then t.Stop() : t.Start()
            Next
        End Sub
    End Class
End Namespace
