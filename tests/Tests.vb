''' <summary>
''' Checks that Module1.Main shows a Form2, closing it on the first idle so Main returns, and that a
''' start, 1.1-second wait and stop shows one second. It also pins the conversions with fixed cases,
''' such as 3725.5 seconds formatting as 01:02:05.500.
''' </summary>
Public Class Tests

    <Fact>
    Sub mainrunsform2()
        AddHandler Application.Idle, Sub() CType(Application.OpenForms(0), Form2).Close()
        Module1.Main(Nothing)
    End Sub

    <Fact>
    Sub form2timesaninterval()
        Dim finestra As New Form2
        finestra.Show()
        finestra.Button1.PerformClick()
        Threading.Thread.Sleep(1100)
        finestra.Button1.PerformClick()
        Assert.StartsWith("00:00:01.", finestra.Label1.Text)
    End Sub

    <Fact>
    Sub convertdatetosecsrule()
        Assert.Equal(7 * 31536000 + 4 * 86400 + 3661.5, convertdatetosecs(New DateTime(2007, 3, 4, 1, 1, 1, 500)), 3)
    End Sub

    <Fact>
    Sub secstocronorule()
        Assert.Equal("01:02:05.500", secstocrono(3725.5, 0))
        Assert.Equal("00:00:59.600", secstocrono(59.6, 0))
        Assert.Equal("00:59:59.600", secstocrono(3599.6, 0))
    End Sub

End Class
