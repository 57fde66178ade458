''' <summary>
''' A four-horse race runs on this form. Button1 starts a timer, and each tick moves one randomly
''' chosen label 0 to 9 pixels right. The tick then checks whether a label lies between 705 and 715
''' and is strictly ahead of the other three; if so, it shows the winner in Label5 and stops the
''' timer. The check box switches the captions between default numbers and names the user types in,
''' and the win message uses those names in upper case. Button8 puts captions, positions and the
''' message back to their start.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Both values are overwritten on every MovePlayer call, so they hold only the latest tick's
    ''' choice.
    ''' </summary>
    Dim player, distance As Integer
    ''' <summary>
    ''' Filled from input boxes when CheckBox1 is checked, and read again by the tick handler for
    ''' the win message.
    ''' </summary>
    Dim name1, name2, name3, name4 As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    <STAThread()> Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Form1)

    End Sub
    ''' <summary>
    ''' Only stops the timer; label positions are reset by Button8_Click, not here.
    ''' </summary>
    Public Sub restart()
        Timer1.Enabled = False
    End Sub
    Public Sub MovePlayer()
        Randomize()
        ' Rnd returns a value from 0 up to but not including 1, so Int(Rnd() * 4) is 0 to 3 and
        ' the player is 1 to 4; for example 0.62 gives Int(2.48) = 2, which selects player 3.
        ' Distance is 0 to 9, so a tick can leave every label where it was.
        player = Int(Rnd() * 4) + 1
        distance = Int(Rnd() * 10)

        Select Case player
            Case 1
                Label1.Left = Label1.Left + distance
            Case 2
                Label2.Left = Label2.Left + distance
            Case 3
                Label3.Left = Label3.Left + distance
            Case 4
                Label4.Left = Label4.Left + distance
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Resumes from the current positions, so pressing it after a win without Button8 continues
        ' the same race.
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        MovePlayer()

        ' A label below 705 moves at most 9 pixels, so it reaches at most 713 and cannot jump over
        ' this window. The strict comparisons mean that at most one of the four blocks can declare
        ' a winner on a tick.
        If Label1.Left >= 705 And Label1.Left <= 715 Then

            If Label1.Left > Label2.Left Then
                If Label1.Left > Label3.Left Then
                    If Label1.Left > Label4.Left Then
                        ' The checked state decides whether the typed name or the default number
                        ' is announced.
                        If CheckBox1.Checked Then

                            Label5.Text = UCase(name1) & " WINS"
                            restart()
                        ElseIf CheckBox1.Checked = False Then

                            Label5.Text = "HORSE #1 WINS"
                            restart()
                        End If
                    End If
                End If
            End If
        End If
        If Label2.Left >= 705 And Label2.Left <= 715 Then
            If Label2.Left > Label1.Left Then
                If Label2.Left > Label3.Left Then
                    If Label2.Left > Label4.Left Then
                        If CheckBox1.Checked Then

                            Label5.Text = UCase(name2) & " WINS"
                            restart()
                        ElseIf CheckBox1.Checked = False Then

                            Label5.Text = "HORSE #2 WINS"
                            restart()
                        End If
                    End If
                End If
            End If
        End If
        If Label3.Left >= 705 And Label3.Left <= 715 Then
            If Label3.Left > Label1.Left Then
                If Label3.Left > Label2.Left Then
                    If Label3.Left > Label4.Left Then
                        If CheckBox1.Checked Then

                            Label5.Text = UCase(name3) & " WINS"
                            restart()
                        ElseIf CheckBox1.Checked = False Then

                            Label5.Text = "HORSE #3 WINS"
                            restart()
                        End If
                    End If
                End If
            End If
        End If
        If Label4.Left >= 705 And Label4.Left <= 715 Then
            If Label4.Left > Label1.Left Then
                If Label4.Left > Label2.Left Then
                    If Label4.Left > Label3.Left Then
                        If CheckBox1.Checked Then

                            Label5.Text = UCase(name4) & " WINS"
                            restart()
                        ElseIf CheckBox1.Checked = False Then

                            Label5.Text = "HORSE #4 WINS"
                            restart()
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        Label1.Text = "HORSE #1"
        Label2.Text = "HORSE #2"
        Label3.Text = "HORSE #3"
        Label4.Text = "HORSE #4"
        ' If the box was checked, this raises CheckedChanged, which restores the same default
        ' captions.
        CheckBox1.Checked = False
        ' 16 is the starting line that every label returns to.
        Label1.Left = 16
        Label2.Left = 16
        Label3.Left = 16
        Label4.Left = 16
        Label5.Text = ""
        restart()
    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Each time the box is checked, the user is asked for all four names again, in order from
        ' horse 1 to horse 4.
        If CheckBox1.Checked Then
            name1 = InputBox("Enter name for horse #1: ", "HORSE #1")
            name2 = InputBox("Enter name for horse #2: ", "HORSE #2")
            name3 = InputBox("Enter name for horse #3: ", "HORSE #3")
            name4 = InputBox("Enter name for horse #4: ", "HORSE #4")

            Label1.Text = name1
            Label2.Text = name2
            Label3.Text = name3
            Label4.Text = name4
        ElseIf CheckBox1.Checked = False Then

            Label1.Text = "HORSE #1"
            Label2.Text = "HORSE #2"
            Label3.Text = "HORSE #3"
            Label4.Text = "HORSE #4"
        End If

    End Sub
End Class
