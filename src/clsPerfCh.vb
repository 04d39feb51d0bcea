''' <summary>
''' Keeps one shared stopwatch per key for the whole process; repeated Check calls on the same key
''' alternate between starting a fresh stopwatch and stopping the running one.
''' </summary>
Public Class clsPerfCh
    Private Shared counters As New Dictionary(Of String, System.Diagnostics.Stopwatch)
    Public Sub New()
    End Sub

    Public Shared Sub Check(ByVal ProccessKey As String)
        If counters.Keys.Contains(ProccessKey) Then
            If counters(ProccessKey).IsRunning Then
                counters(ProccessKey).Stop()
            Else
                ' A stopped key is replaced rather than restarted, so each start/stop pair times
                ' only its own interval.
                counters(ProccessKey) = New System.Diagnostics.Stopwatch
                counters(ProccessKey).Start()
            End If
        Else
            counters.Add(ProccessKey, New System.Diagnostics.Stopwatch)
            counters(ProccessKey).Start()
        End If
    End Sub
End Class
