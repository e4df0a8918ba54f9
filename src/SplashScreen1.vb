''' <summary>
''' Shown at start on its own thread; its timer closes it after about two seconds.
''' </summary>
Public Class SplashScreen1

    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ApplicationTitle.Text = My.Application.Info.Title
        Version.Text = "Version " & My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString & "." & My.Application.Info.Version.Build.ToString
    End Sub

    ' Runs the splash in a message loop of its own. Unlike ShowDialog under Mono, this disables no
    ' form of another thread, so the main window takes input after the splash has closed.
    Public Shadows Function ShowDialog() As DialogResult
        Application.Run(Me)
        Return DialogResult
    End Function

    ' The timer is left running: under Mono a Close made while another modal dialog runs can be
    ' lost, and the next tick closes the splash then.
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Close()
    End Sub

End Class
