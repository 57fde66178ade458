Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Plays a program's form as a player would: shows it on a thread of its own, answers each input
''' box with the next reply, closes each message box and keeps its text, and raises the clicks,
''' mouse presses and keys that a player's mouse and keyboard raise on a control.
''' </summary>
Public Module Play
    ''' <summary>
    ''' The texts of the message boxes closed since the form was shown, in order.
    ''' </summary>
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly Replies As New Queue(Of String)

    ''' <summary>
    ''' Shows a new T from the folder that holds the programs' stand-ins, as the README starts the
    ''' programs, runs the test on it and closes it. The replies answer its input boxes in turn.
    ''' </summary>
    Public Sub Run(Of T As {Form, New})(test As Action(Of T), ParamArray replies() As String)
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim player As New Thread(
            Sub()
                Try
                    Dim folder = AppDomain.CurrentDomain.BaseDirectory
                    Do Until Directory.Exists(Path.Combine(folder, "stubs"))
                        folder = Path.GetDirectoryName(folder.TrimEnd(Path.DirectorySeparatorChar))
                    Loop
                    Environment.CurrentDirectory = Path.Combine(folder, "stubs")
                    Messages.Clear()
                    Play.Replies.Clear()
                    Reply(replies)
                    Using closer As New Windows.Forms.Timer With {.Interval = 20, .Enabled = True}
                        AddHandler closer.Tick, AddressOf CloseDialogs
                        Using form As New T
                            form.Show()
                            test(form)
                        End Using
                    End Using
                Catch ex As Exception
                    failure = ExceptionDispatchInfo.Capture(ex)
                End Try
            End Sub)
        player.SetApartmentState(ApartmentState.STA)
        player.Start()
        player.Join()
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>
    ''' Adds answers for the input boxes still to come.
    ''' </summary>
    Public Sub Reply(ParamArray replies() As String)
        For Each answer In replies
            Play.Replies.Enqueue(answer)
        Next
    End Sub

    Private Sub CloseDialogs(sender As Object, e As EventArgs)
        For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
            Dim box = dialog.Controls.OfType(Of TextBox)().FirstOrDefault()
            If box Is Nothing Then
                ' Mono's message box draws its text itself and keeps it in this field.
                Messages.Add(CStr(dialog.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dialog)))
            Else
                box.Text = If(Replies.Count > 0, Replies.Dequeue(), "")
            End If
            dialog.DialogResult = DialogResult.OK
        Next
    End Sub

    ''' <summary>
    ''' Lets the form's timers and messages run until the condition holds or the seconds are up.
    ''' </summary>
    Public Function Until(condition As Func(Of Boolean), Optional seconds As Integer = 30) As Boolean
        Dim limit = Date.Now.AddSeconds(seconds)
        Do Until condition() OrElse Date.Now > limit
            Application.DoEvents()
            Thread.Sleep(1)
        Loop
        Return condition()
    End Function

    Public Sub Click(target As Control)
        Raise(target, "OnClick", EventArgs.Empty)
    End Sub

    Public Sub MouseDown(target As Control)
        Raise(target, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
    End Sub

    Public Sub KeyPress(target As Control, key As Char)
        Raise(target, "OnKeyPress", New KeyPressEventArgs(key))
    End Sub

    ''' <summary>
    ''' One tick of a timer, whether or not it runs, without letting any other timer tick.
    ''' </summary>
    Public Sub Tick(timer As Windows.Forms.Timer)
        Raise(timer, "OnTick", EventArgs.Empty)
    End Sub

    Private Sub Raise(target As Object, handler As String, e As EventArgs)
        Try
            target.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
        Catch ex As TargetInvocationException
            ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub
End Module
