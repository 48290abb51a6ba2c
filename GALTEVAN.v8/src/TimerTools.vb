' Measures elapsed time with a stopwatch that Start and StopTimer control and ElaspedTime reports.
' A separate 100 ms timer is run by StartIt and StopIt independently of the stopwatch.
Imports System.Diagnostics
Imports System.Timers


Public Class TimerTools

    Private m_aTimer As System.Timers.Timer
    Private m_timeElapsed As ElapsedEventHandler
    Private m_stopWatch As Stopwatch

    Sub New()
        m_aTimer = New Timers.Timer()
        m_timeElapsed = New ElapsedEventHandler(AddressOf OnTimedEvent)
        m_aTimer.Interval = 100
        m_aTimer.Enabled = False
        m_stopWatch = New Stopwatch()
    End Sub

    Public Sub Start()
        m_stopWatch.Start()
    End Sub

    Public Sub StopTimer()
        m_stopWatch.Stop()
    End Sub

    Public Function ElaspedTime() As String
        Dim ts As TimeSpan = m_stopWatch.Elapsed
        ' Hundredths come from integer division of the milliseconds, so 1 h 2 min 3.456 s gives
        ' "01:02:03.45". Whole days are not shown.
        Return String.Format("{0:00}:{1:00}:{2:00}.{3:00}", ts.Hours, ts.Minutes, ts.Seconds, ts.Milliseconds \ 10)
    End Function

    Public Sub StartIt()
        m_aTimer.Start()
    End Sub

    Public Sub StopIt()
        m_aTimer.Stop()
    End Sub

    Private Shared Sub OnTimedEvent(ByVal source As Object, ByVal e As ElapsedEventArgs)
    End Sub

End Class
