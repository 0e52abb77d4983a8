Namespace XModem
    Partial Public Class XModem

        ''' <summary>
        ''' Marks the start of a transfer, in the same form GetDuration builds from Now (day of the
        ''' month and time of day), so GetDuration gives the time since this call.
        ''' </summary>
        Private Sub SetStartTime()
            With Now
                _startTime = New TimeSpan(.Day, .Hour, .Minute, .Second, .Millisecond)
            End With
        End Sub

    End Class
End Namespace
