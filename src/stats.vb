Public Class stats
    Public Function TotalTime(elapsedtime As TimeSpan) As TimeSpan
        statRunTimeTotal += elapsedtime
        TotalTime = TotalTime
    End Function
End Class
