''' <summary>
''' Starts the program by running a Form2 window, and offers two time helpers: one turns a DateTime
''' into a seconds count, the other formats seconds as hh:mm:ss.fff text.
''' </summary>
Module Module1

    Sub Main(ByVal args As String())
        Application.Run(New Form2)
    End Sub

    Function convertdatetosecs(ByVal valore As DateTime) As Double

        Dim millesimi, anni, giorni, ore, minuti, secondi As Long
        millesimi = valore.Millisecond
        secondi = valore.Second
        minuti = valore.Minute * 60
        ore = valore.Hour * 3600
        giorni = valore.Day * 86400
        ' Month is not counted, and the year adds only its last two digits times 365 days, so 2024
        ' adds 24 * 31536000.
        anni = CLng(Right(CStr(valore.Year), 2)) * 31536000

        convertdatetosecs = anni + giorni + ore + minuti + secondi + millesimi / 1000

    End Function

    Function secstocrono(ByVal secs As Double, ByVal alarm As Long) As String

        Dim ore, minuti As Short
        Dim dblSecondi As Double
        dblSecondi = secs

        ' Int floors each part, so 3725.5 gives 1 hour, then 2 minutes, leaving 5.5 and
        ' "01:02:05.500".
        ore = Int(dblSecondi / 3600)
        dblSecondi = dblSecondi - (ore * 3600)

        minuti = Int(dblSecondi / 60)
        dblSecondi = Math.Abs(dblSecondi - (minuti * 60))
        secstocrono = Format$(ore, "00") & ":" & Format$(minuti, "00") & ":" & Format$(dblSecondi, "00.000")

    End Function

End Module
