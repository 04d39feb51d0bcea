Imports appCore
Imports System.Net
Imports System.Net.Sockets

''' <summary>An SMTP server on this machine, which the settings point at, that accepts every message and keeps its recipients and raw text.</summary>
Public Class SmtpSink
    Implements IDisposable

    ''' <summary>
    ''' Recipients holds addresses without angle brackets. Messages holds each DATA body without its
    ''' closing dot line.
    ''' </summary>
    Public ReadOnly Recipients As New List(Of String)
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' Listens on loopback port 25 and starts accepting in the constructor, so the settings written
    ''' there already point at a live server.
    ''' </summary>
    Private ReadOnly _listener As New TcpListener(IPAddress.Loopback, 25)

    Public Sub New()
        _listener.Start()
        ' The program's SMTP settings point at this machine.
        AppManager.SetConfigData("SMTP_SERVER", "localhost", True)
        AppManager.SetConfigData("SMTP_AUTH", "NO", True)
        AppManager.SetConfigData("SMTP_SSL", "NO", True)
        ' A background thread, so a sink that is never disposed does not keep the test process
        ' alive.
        Dim t As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub Serve()
        ' Serves one connection at a time. Dispose stops the listener, AcceptTcpClient then
        ' throws, and the two catches end the thread quietly.
        Try
            While True
                Using client = _listener.AcceptTcpClient(), stream = client.GetStream(),
                      reader As New StreamReader(stream), writer As New StreamWriter(stream) With {.AutoFlush = True, .NewLine = vbCrLf}
                    writer.WriteLine("220 localhost")
                    Dim line = reader.ReadLine()
                    While line IsNot Nothing
                        ' The verb is the first space-separated word in upper case. For "mail
                        ' from:<a@b>" that is "MAIL", which falls to the Else branch and just gets
                        ' 250.
                        Dim verb = line.Split(" "c)(0).ToUpperInvariant()
                        If verb = "DATA" Then
                            writer.WriteLine("354 go on")
                            Dim text As New Text.StringBuilder()
                            line = reader.ReadLine()
                            ' The body ends at a line that is exactly ".". Other lines are kept as
                            ' sent, with no dot unstuffing.
                            While line IsNot Nothing AndAlso line <> "."
                                text.AppendLine(line)
                                line = reader.ReadLine()
                            End While
                            SyncLock Messages
                                Messages.Add(text.ToString())
                            End SyncLock
                            writer.WriteLine("250 OK")
                        ElseIf verb = "QUIT" Then
                            writer.WriteLine("221 bye")
                            ' Leaves only the command loop. Using then closes this connection and
                            ' the outer loop waits for the next client.
                            Exit While
                        Else
                            If line.StartsWith("RCPT TO:", StringComparison.OrdinalIgnoreCase) Then Recipients.Add(line.Substring(8).Trim(" "c, "<"c, ">"c))
                            writer.WriteLine("250 OK")
                        End If
                        line = reader.ReadLine()
                    End While
                End Using
            End While
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _listener.Stop()
    End Sub
End Class
