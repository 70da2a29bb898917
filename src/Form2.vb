''' <summary>
''' A stopwatch: clicking the button records the start in seconds when the timer is off, toggles the
''' timer, and refreshes the label at once, so stopping leaves the final elapsed time shown; each
''' tick reformats the elapsed seconds through secstocrono.
''' </summary>
Public Class Form2
    Inherits Form

    Friend Label1 As New Label With {.Text = "00:00:00.000"}
    Friend WithEvents Button1 As New Button With {.Text = "Start", .Top = 30}
    Friend WithEvents Timer1 As New Timer
    Dim inizio As Double

    Sub New()
        Controls.AddRange({Label1, Button1})
    End Sub

    Sub Button1_Click() Handles Button1.Click
        If Not Timer1.Enabled Then inizio = convertdatetosecs(Now)
        Timer1.Enabled = Not Timer1.Enabled
        Timer1_Tick()
        Button1.Text = If(Timer1.Enabled, "Stop", "Start")
    End Sub

    Sub Timer1_Tick() Handles Timer1.Tick
        Label1.Text = secstocrono(convertdatetosecs(Now) - inizio, 0)
    End Sub

End Class
