Public NotInheritable Class frmSplash
    Dim increaseFade As Boolean = True

    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set up the dialog text at runtime according to the application's assembly information.  
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        Version.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)

        Copyright.Text = My.Application.Info.Copyright
        ' Make the timer tick 10 times per second.
        TimerShow.Interval = 100
        ' Add an event handler to implment the fade.
        AddHandler TimerShow.Tick, AddressOf TickFade
        ' Enable the timer.
        TimerShow.Enabled = True
        ' Make the form invisible.
        Me.Opacity = 0.0

    End Sub

    ' When the form loads, make it completely transparent.
    ' When the timer ticks, increase the form's opacity.
    ' When the form is fully visible, reverse direction.
    ' When the form is fully invisible again, close and dispose the form.
    Private Sub TickFade(ByVal sender As Object, ByVal e As System.EventArgs)
        ' With 100 ms ticks, fading in takes about 5 s and fading out 2 s. Stepping before the
        ' checks moves the first tick off 0, so the form does not close at once.
        If increaseFade Then
            Me.Opacity += 0.02
        Else
            Me.Opacity -= 0.05
        End If
        ' Opacity is clamped to 0..1, so overshooting steps still hit 1.0 and 0.0 exactly.
        If Me.Opacity = 1.0 Then increaseFade = False
        If Me.Opacity = 0.0 Then Me.Close()
    End Sub

End Class
