''' <summary>
''' A timed shooting gallery: Timer1 slides twelve target labels leftward and wraps them back to the
''' right, and Timer2 counts the round down over 20 ticks. Clicking a target while Timer1 runs lifts
''' it 500 pixels off the form and adds 10, 25 or 50 points. Clicking the bare form costs 5 points,
''' and both kinds of click count as one of 25 shots. A round stops when Time reaches 20, when Shots
''' reaches 25, or when Done finds every target lifted, which also pays a bonus for unused time.
''' Button1 starts a round and Button2 resets it, with Time, Shots, Points and level shared across
''' all handlers and Timer1.Enabled acting as the round-in-progress flag.
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Timer2 ticks elapsed in the current round, from 0 up to 20. The display shows 20 - Time, and
    ''' Done turns the unused ticks into bonus points.
    ''' </summary>
    Dim Time As Integer
    ''' <summary>
    ''' Clicks counted during a round, hits and misses alike. Reaching 25 ends the round, and
    ''' Label21 shows 25 - Shots.
    ''' </summary>
    Dim Shots As Integer
    ''' <summary>
    ''' Running score, changed by hits (+10, +25 or +50), misses (-5) and the end bonus in Done. It
    ''' can go below zero.
    ''' </summary>
    Dim Points As Integer
    ''' <summary>
    ''' Step multiplier for target movement, set to 1 or 2 by the radio buttons. It stays 0 until
    ''' one of them is checked, and while it is 0 Timer1_Tick moves nothing.
    ''' </summary>
    Dim level As Integer
    ' Define a cursor object defined by a image file.
    Dim cursor1 As New Cursor("C:\WINDOWS\Bullseye.cur")

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region
    ' Turn mouse cursor into the defined cursor.
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The cursor is assigned once at load, so it stays in place across every round and reset.
        Me.Cursor = cursor1

    End Sub
    ' Sub to reset the game when done!
    Sub Done()
        ' A hit target is marked only by a negative Top, so this ends the round early only when
        ' all twelve have been hit. It is called after every hit, so it also runs when the 25th
        ' shot has already stopped the timers.
        If Label7.Top < 0 And Label8.Top < 0 And Label9.Top < 0 And Label10.Top < 0 And Label11.Top < 0 And Label12.Top < 0 And Label13.Top < 0 And Label14.Top < 0 And Label15.Top < 0 And Label16.Top < 0 And Label17.Top < 0 And Label18.Top < 0 Then
            Timer1.Enabled = False
            Timer2.Enabled = False
            Button2.Visible = True
            ' The bonus is 5 points per unused tick: hitting all twelve when Time is 8 adds 5 *
            ' (20 - 8) = 60.
            Points = Points + (5 * (20 - Time))
            Label20.Text = Points
            ' 285 is the sum of all twelve hit values (six at 10, three at 25, three at 50, so 60
            ' + 75 + 150). For example, hitting all twelve with no misses at Time 8 scores 345.
            If Points >= 285 Then
                MessageBox.Show(Points & " points is a great score!", "GREAT SCORE!")
            End If
        End If
    End Sub

    ' Start the clock and make buttons invisible.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Hiding the radio buttons fixes level for the round. Button2_Click shows them again.
        RadioButton1.Visible = False
        RadioButton2.Visible = False
        ' Every click handler checks Timer1.Enabled, so shots count only from this point on.
        Timer1.Enabled = True
        Timer2.Enabled = True
        Button1.Visible = False
    End Sub

    ' Move the targets for every tick of the clock
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each target moves left by its own speed (1, 2 or 4) times level. The 50-point targets
        ' (Label8, 13, 15) use 4, and the 25-point ones (Label10, 11, 16) use 2. Hit targets keep
        ' moving while they are off the form.
        Label7.Left = Label7.Left - 1 * level
        Label8.Left = Label8.Left - 4 * level
        Label9.Left = Label9.Left - 1 * level
        Label10.Left = Label10.Left - 2 * level
        Label11.Left = Label11.Left - 2 * level
        Label12.Left = Label12.Left - 1 * level
        Label13.Left = Label13.Left - 4 * level
        Label14.Left = Label14.Left - 1 * level
        Label15.Left = Label15.Left - 4 * level
        Label16.Left = Label16.Left - 2 * level
        Label17.Left = Label17.Left - 1 * level
        Label18.Left = Label18.Left - 1 * level
        ' SET TARGETS ON RIGHT SIDE!
        If Label7.Left = 32 Then
            Label7.Left = 328
        End If
        If Label8.Left = 32 Then
            Label8.Left = 328
        End If
        If Label9.Left = 32 Then
            Label9.Left = 328
        End If
        If Label10.Left = 32 Then
            Label10.Left = 328
        End If
        If Label11.Left = 32 Then
            Label11.Left = 328
        End If
        If Label12.Left = 32 Then
            Label12.Left = 328
        End If
        If Label13.Left = 32 Then
            Label13.Left = 328
        End If
        If Label14.Left = 32 Then
            Label14.Left = 328
        End If
        If Label15.Left = 32 Then
            Label15.Left = 328
        End If
        If Label16.Left = 32 Then
            Label16.Left = 328
        End If
        If Label17.Left = 32 Then
            Label17.Left = 328
        End If
        If Label18.Left = 32 Then
            Label18.Left = 328
        End If
    End Sub

    ' DESCRIPTION WITH TIMER2 TICK!
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Time grows by one per tick, and the countdown label shows what is left of the 20.
        Time = Time + 1
        Label23.Text = 20 - Time
        ' An equality check is enough because Time rises by exactly one and Timer2 is switched off
        ' here at 20. This path adds no time bonus.
        If Time = 20 Then
            Timer1.Enabled = False
            Timer2.Enabled = False
            Button2.Visible = True
        End If
    End Sub

    ' RESET THE GAME!!!
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' PUT ALL TARGETS ON LEFT!
        Label7.Left = 80
        ' These four columns, 80, 144, 208 and 272, are the start positions whose distance to 32
        ' keeps the exact-equality wrap in Timer1_Tick working.
        Label8.Left = 144
        Label9.Left = 208
        Label10.Left = 272
        Label11.Left = 80
        Label12.Left = 144
        Label13.Left = 208
        Label14.Left = 272
        Label15.Left = 80
        Label16.Left = 144
        Label17.Left = 208
        Label18.Left = 272

        ' Make radio buttons visible again.
        RadioButton1.Visible = True
        RadioButton2.Visible = True
        ' SET TARGET BACK ON YOUR SPINNING THINGY!
        ' Only hit targets have a negative Top. Adding back 500 undoes the hit offset and leaves
        ' targets that were never hit where they are.
        If Label7.Top < 0 Then
            Label7.Top = Label7.Top + 500
        End If
        If Label8.Top < 0 Then
            Label8.Top = Label8.Top + 500
        End If
        If Label9.Top < 0 Then
            Label9.Top = Label9.Top + 500
        End If
        If Label10.Top < 0 Then
            Label10.Top = Label10.Top + 500
        End If
        If Label11.Top < 0 Then
            Label11.Top = Label11.Top + 500
        End If
        If Label12.Top < 0 Then
            Label12.Top = Label12.Top + 500
        End If
        If Label13.Top < 0 Then
            Label13.Top = Label13.Top + 500
        End If
        If Label14.Top < 0 Then
            Label14.Top = Label14.Top + 500
        End If
        If Label15.Top < 0 Then
            Label15.Top = Label15.Top + 500
        End If
        If Label16.Top < 0 Then
            Label16.Top = Label16.Top + 500
        End If
        If Label17.Top < 0 Then
            Label17.Top = Label17.Top + 500
        End If
        If Label18.Top < 0 Then
            Label18.Top = Label18.Top + 500
        End If
        ' Make Start Button visible and stop button invisible.
        Button1.Visible = True
        Button2.Visible = False
        'Reset variables!
        Points = 0
        ' level is not reset, so the radio selection carries over to the next round.
        Shots = 0
        Time = 0
        Label20.Text = Points
        ' These match the formulas used during play: 25 - Shots and 20 - Time with both counters
        ' at zero.
        Label21.Text = 25
        Label23.Text = 20

    End Sub

    ' MAKE SOUND AND LOSE POINTS ON AN INCORRECT HIT!!!
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        ' Only clicks on the form's own surface arrive here, because a click on a target label
        ' raises that label's MouseDown instead. Misses outside a round are ignored.
        If Timer1.Enabled Then
            Points = Points - 5
            Label20.Text = Points

            ' Flag value 1 asks sndPlaySound to play asynchronously, so the call returns without
            ' waiting for the sound to finish.
            sndPlaySound("C:\WINDOWS\Laser.wav", 1)

            Shots = Shots + 1
            Label21.Text = 25 - Shots
        End If

        ' The 25th shot ends the round whether it hits or misses. Every target handler repeats the
        ' same test.
        If Shots = 25 Then
            Timer1.Enabled = False
            Timer2.Enabled = False
            Button2.Visible = True
        End If
    End Sub
    ' trying to use C library for sound!
    Private Declare Function sndPlaySound Lib "winmm.dll" Alias "sndPlaySoundA" (ByVal lpszSoundName As String, ByVal uFlags As Integer) As Integer

    'If hit label7, make it magically disappear! 
    Private Sub Label7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label7.MouseDown
        ' Hits count only while Timer1 runs, so clicking a target before Start or after the round
        ' stops does nothing.
        If Timer1.Enabled Then
            ' Subtracting 500 moves the label above the form. The negative Top is the "hit" mark
            ' that Done tests and that Button2_Click undoes by adding 500 back.
            Label7.Top = Label7.Top - 500
            sndPlaySound("C:\WINDOWS\EXPLODE.wav", 1)
            If Timer1.Enabled Then
                Points = Points + 10
                Label20.Text = Points
            End If
            Shots = Shots + 1
            Label21.Text = 25 - Shots

            If Shots = 25 Then
                Timer1.Enabled = False
                Timer2.Enabled = False
                Button2.Visible = True
            End If
            ' Done runs after the shot count, so the hit that empties the field can still earn the
            ' time bonus.
            Done()
        End If
    End Sub

    'If hit label9, make it magically disappear! 
    Private Sub Label9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label9.MouseDown
        ' Same steps as Label7: 10 points and one shot. This target moves at speed 1.
        If Timer1.Enabled Then
            Label9.Top = Label9.Top - 500
            sndPlaySound("C:\WINDOWS\EXPLODE.wav", 1)
            If Timer1.Enabled Then
                Points = Points + 10
                Label20.Text = Points
            End If
            Shots = Shots + 1
            Label21.Text = 25 - Shots

            If Shots = 25 Then
                Timer1.Enabled = False
                Timer2.Enabled = False
                Button2.Visible = True
            End If
            Done()
        End If
    End Sub
    'If hit label12, make it magically disappear! 
    Private Sub Label12_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label12.MouseDown
        ' 10-point target at speed 1, handled exactly like Label7.
        If Timer1.Enabled Then
            Label12.Top = Label12.Top - 500
            sndPlaySound("C:\WINDOWS\EXPLODE.wav", 1)
            If Timer1.Enabled Then
                Points = Points + 10
                Label20.Text = Points
            End If
            Shots = Shots + 1
            Label21.Text = 25 - Shots

            If Shots = 25 Then
                Timer1.Enabled = False
                Timer2.Enabled = False
                Button2.Visible = True
            End If
            Done()
        End If
    End Sub
    'If hit label14, make it magically disappear! 
    Private Sub Label14_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label14.MouseDown
        ' 10-point target at speed 1, handled exactly like Label7.
        If Timer1.Enabled Then
            Label14.Top = Label14.Top - 500
            sndPlaySound("C:\WINDOWS\EXPLODE.wav", 1)
            If Timer1.Enabled Then
                Points = Points + 10
                Label20.Text = Points
            End If
            Shots = Shots + 1
            Label21.Text = 25 - Shots

            If Shots = 25 Then
                Timer1.Enabled = False
                Timer2.Enabled = False
                Button2.Visible = True
            End If
            Done()
        End If
    End Sub
    'If hit label17, make it magically disappear! 
    Private Sub Label17_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label17.MouseDown
        ' 10-point target at speed 1, handled exactly like Label7.
        If Timer1.Enabled Then
            Label17.Top = Label17.Top - 500
            sndPlaySound("C:\WINDOWS\EXPLODE.wav", 1)
            If Timer1.Enabled Then
                Points = Points + 10
                Label20.Text = Points
            End If
            Shots = Shots + 1
            Label21.Text = 25 - Shots

            If Shots = 25 Then
                Timer1.Enabled = False
                Timer2.Enabled = False
                Button2.Visible = True
            End If
            Done()
        End If
    End Sub
    'If hit label18, make it magically disappear! 
    Private Sub Label18_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label18.MouseDown
        ' 10-point target at speed 1, handled exactly like Label7.
        If Timer1.Enabled Then
            Label18.Top = Label18.Top - 500
            sndPlaySound("C:\WINDOWS\EXPLODE.wav", 1)
            If Timer1.Enabled Then
                Points = Points + 10
                Label20.Text = Points
            End If
            Shots = Shots + 1
            Label21.Text = 25 - Shots

            If Shots = 25 Then
                Timer1.Enabled = False
                Timer2.Enabled = False
                Button2.Visible = True
            End If
            Done()
        End If
    End Sub
    ' Special Targets = 25 points!!!!
    'If hit label10, make it magically disappear! 
    Private Sub Label10_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label10.MouseDown
        ' 25-point target moving at speed 2. The lift, sound, shot count and Done call follow the
        ' same order as the 10-point handlers.
        If Timer1.Enabled Then
            Label10.Top = Label10.Top - 500
            sndPlaySound("C:\WINDOWS\EXPLODE.wav", 1)
            If Timer1.Enabled Then
                Points = Points + 25
                Label20.Text = Points
            End If
            Shots = Shots + 1
            Label21.Text = 25 - Shots

            If Shots = 25 Then
                Timer1.Enabled = False
                Timer2.Enabled = False
                Button2.Visible = True
            End If
            Done()
        End If
    End Sub
    'If hit label11, make it magically disappear! 
    Private Sub Label11_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label11.MouseDown
        ' 25-point target at speed 2, with the same flow as Label10.
        If Timer1.Enabled Then
            Label11.Top = Label11.Top - 500
            sndPlaySound("C:\WINDOWS\EXPLODE.wav", 1)
            If Timer1.Enabled Then
                Points = Points + 25
                Label20.Text = Points
            End If
            Shots = Shots + 1
            Label21.Text = 25 - Shots

            If Shots = 25 Then
                Timer1.Enabled = False
                Timer2.Enabled = False
                Button2.Visible = True
            End If
            Done()
        End If
    End Sub
    'If hit label16, make it magically disappear! 
    Private Sub Label16_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label16.MouseDown
        ' 25-point target at speed 2, with the same flow as Label10.
        If Timer1.Enabled Then
            Label16.Top = Label16.Top - 500
            sndPlaySound("C:\WINDOWS\EXPLODE.wav", 1)
            If Timer1.Enabled Then
                Points = Points + 25
                Label20.Text = Points
            End If
            Shots = Shots + 1
            Label21.Text = 25 - Shots

            If Shots = 25 Then
                Timer1.Enabled = False
                Timer2.Enabled = False
                Button2.Visible = True
            End If
            Done()
        End If
    End Sub

    ' POWER-UP TARGETS = 50 POINTS!!!
    Private Sub Label8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label8.MouseDown
        ' 50-point target moving at the highest speed, 4 times level per tick. At level 2 it
        ' covers 8 pixels per tick.
        If Timer1.Enabled Then
            Label8.Top = Label8.Top - 500
            sndPlaySound("C:\WINDOWS\EXPLODE.wav", 1)
            If Timer1.Enabled Then
                Points = Points + 50
                Label20.Text = Points
            End If
            Shots = Shots + 1
            Label21.Text = 25 - Shots

            If Shots = 25 Then
                Timer1.Enabled = False
                Timer2.Enabled = False
                Button2.Visible = True
            End If
            Done()
        End If
    End Sub
    'If hit label13, make it magically disappear! 
    Private Sub Label13_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label13.MouseDown
        ' 50-point target at speed 4, with the same flow as Label8.
        If Timer1.Enabled Then
            Label13.Top = Label13.Top - 500
            sndPlaySound("C:\WINDOWS\EXPLODE.wav", 1)
            If Timer1.Enabled Then
                Points = Points + 50
                Label20.Text = Points
            End If
            Shots = Shots + 1
            Label21.Text = 25 - Shots

            If Shots = 25 Then
                Timer1.Enabled = False
                Timer2.Enabled = False
                Button2.Visible = True
            End If
            Done()
        End If
    End Sub
    'If hit label15, make it magically disappear! 
    Private Sub Label15_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label15.MouseDown
        ' 50-point target at speed 4, with the same flow as Label8.
        If Timer1.Enabled Then
            Label15.Top = Label15.Top - 500
            sndPlaySound("C:\WINDOWS\EXPLODE.wav", 1)
            If Timer1.Enabled Then
                Points = Points + 50
                Label20.Text = Points
            End If
            Shots = Shots + 1
            Label21.Text = 25 - Shots

            If Shots = 25 Then
                Timer1.Enabled = False
                Timer2.Enabled = False
                Button2.Visible = True
            End If
            Done()
        End If
    End Sub
    ' Change Level of level for level  duh!  1 = easy 2 = hard
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' CheckedChanged also fires when this button becomes unchecked, so level is set only on
        ' the checked transition. Otherwise the other button's value would be overwritten.
        If RadioButton1.Checked Then
            level = 1
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        ' This mirrors RadioButton1: level 2 doubles every target's step in Timer1_Tick.
        If RadioButton2.Checked Then
            level = 2
        End If
    End Sub
End Class
