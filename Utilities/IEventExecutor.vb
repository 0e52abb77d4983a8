Namespace Basler.Utilities

    ''' <summary>
    ''' Implemented by the classes that report events and exceptions to the application's event
    ''' list and log. The application subscribes to these events.
    ''' </summary>
    Public Interface IEventExecutor

        Event AddEventToEventsList(ByVal message As String)
        Event AddEventToLog(ByVal message As String)
        Event AddExceptionToLog(ByVal ex As Exception, ByVal addStackTrace As Boolean)

    End Interface

End Namespace
