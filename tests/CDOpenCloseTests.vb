Imports System.Diagnostics

''' <summary>
''' Runs the built program under mono as a process of its own and judges it only by the lines it
''' writes to standard error.
''' </summary>
Public Class CDOpenCloseTests
    ''' <summary>
    ''' Starts the program as the README does and reads what it asks of the winmm stand-in.
    ''' </summary>
    <Fact>
    Public Sub TheTimersOpenTheTrayPlayTheSoundOnceAndAfterTimer3CloseIt()
        ' Filled by the ErrorDataReceived handler on another thread while the loop below reads it,
        ' so each access is under SyncLock.
        Dim calls As New List(Of String)
        Dim start As New ProcessStartInfo("mono", """" & GetType(CD_Open_Close.Form1).Assembly.Location & """") With {
            .UseShellExecute = False, .RedirectStandardError = True}
        Using program = Process.Start(start)
            AddHandler program.ErrorDataReceived,
                Sub(sender, e)
                    SyncLock calls
                        ' A Nothing line marks the end of the stream and is not a call.
                        If e.Data IsNot Nothing Then calls.Add(e.Data)
                    End SyncLock
                End Sub
            program.BeginErrorReadLine()
            Dim limit = Date.Now.AddSeconds(30)
            ' Polls every 100 ms for up to 30 seconds and leaves once the closing line has
            ' arrived.
            Do Until Date.Now > limit
                SyncLock calls
                    If calls.Contains("mciSendString set cdAudio door Closed") Then Exit Do
                End SyncLock
                Threading.Thread.Sleep(100)
            Loop
            program.Kill()
        End Using
        SyncLock calls
            Dim closing = calls.IndexOf("mciSendString set cdAudio door Closed")
            ' Greater than zero means the close was seen with at least one line before it; on
            ' failure every line read is listed.
            Assert.True(closing > 0, String.Join(Environment.NewLine, calls))
            ' Counts only open lines written before the close, so three opens followed by the
            ' close gives 3 and passes.
            Dim opening = calls.Take(closing).Where(Function(line) line = "mciSendString set cdAudio door open").Count()
            Assert.True(opening >= 3, "the tray closed before Timer3 was due")
            ' The sound must be played exactly once over the whole run, including the lines after
            ' the close.
            Assert.Single(calls.Where(Function(line) line = "sndPlaySound C:\WINDOWS\pbrectrp.wav"))
        End SyncLock
    End Sub
End Class
