''' <summary>
''' Times code with one Stopwatch shared by all callers. tStart starts or resumes it. tReStart
''' formats the time and then resets it to zero and stopped. tStop stops it without resetting, so a
''' later tStart keeps adding to the total.
''' </summary>
Public Class Timer

    Public Shared stopWatch As New System.Diagnostics.Stopwatch

    Public Shared Sub tStart()
        stopWatch.Start()
    End Sub
    Public Shared Function tReStart() As String
        Dim ts As TimeSpan = stopWatch.Elapsed
        stopWatch.Reset()
        ' Milliseconds / 10 is a Double that the 00 format rounds, so 567 ms shows as 57.
        Dim elapsedTime As String = String.Format("{0:00}:{1:00}:{2:00}.{3:00}", ts.Hours, ts.Minutes, ts.Seconds,
                                                      ts.Milliseconds / 10)
        Return elapsedTime

    End Function
    Public Shared Function tStop() As String
        stopWatch.Stop()

        ' Get the elapsed time as a TimeSpan value.
        Dim ts As TimeSpan = stopWatch.Elapsed

        ' Format and display the TimeSpan value.
        Dim elapsedTime As String = String.Format("{0:00}:{1:00}:{2:00}.{3:00}", ts.Hours, ts.Minutes, ts.Seconds,
                                                      ts.Milliseconds / 10)

        Return "Elapsed " & elapsedTime

    End Function
End Class
