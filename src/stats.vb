''' <summary>
''' Adds each elapsed span to statRunTimeTotal and returns the updated running total.
''' </summary>
Public Class stats
    Public Function TotalTime(elapsedtime As TimeSpan) As TimeSpan
        statRunTimeTotal += elapsedtime
        TotalTime = statRunTimeTotal
    End Function
End Class
