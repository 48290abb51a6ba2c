''' <summary>
''' Use in your program to measure elapsed time
''' 
''' </summary>
Public Class TimerTools
    Private m_aTimer As New System.Timers.Timer    'create an instance of a timer
    Private m_timeElapsed As New Timers.ElapsedEventHandler(AddressOf OnTimedEvent)
    Private m_stopWatch As Diagnostics.Stopwatch

    Public Sub New()
        ' ElaspedTime reads only the stopwatch, so this 100 ms timer, started by StartIt, has
        ' no effect on the reported time.
        m_aTimer.Interval = 100
        m_aTimer.Enabled = False

        'create a stopwatch to measure the time elapsed
        m_stopWatch = New Stopwatch

    End Sub

    Public Sub Start()
        ' Start after StopTimer resumes counting; the stopwatch is not reset.
        m_stopWatch.Start()
    End Sub

    ''' <summary>
    ''' Stop the Elapsed time
    ''' </summary>
    Public Sub StopTimer()
        m_stopWatch.Stop()
    End Sub

    ''' <summary>
    ''' Return the elapsed time
    ''' </summary>
    ''' <returns>Formated time string</returns>
    Public Function ElaspedTime() As String
        Dim tSpan As TimeSpan = m_stopWatch.Elapsed
        ' 1234 ms prints as 00:00:01.23, since milliseconds divided by 10 give hundredths. Only
        ' the Hours component is shown, so a span of 25 hours prints 01.
        Dim elapsedTime As String = String.Format("{0:00}:{1:00}:{2:00}.{3:00}",
                    tSpan.Hours, tSpan.Minutes, tSpan.Seconds,
                    tSpan.Milliseconds \ 10)

        Return elapsedTime
    End Function
    ''' <summary>
    ''' Start the Timer Interval
    ''' </summary>
    Public Sub StartIt()
        m_aTimer.Start()
    End Sub

    Public Sub StopIt()
        m_aTimer.Stop()
    End Sub

    Private Shared Sub OnTimedEvent(source As Object,
               e As System.Timers.ElapsedEventArgs)
    End Sub

End Class
