' Runs a two-player game on one form: one player clicks two coloured label targets with the mouse
' while the other moves them with the a, s, z and x keys. Clicking a target blackens it and sets
' its flag in count1 or count2. A key press that finds both flags set declares the shooter the
' winner. Pushing a target past the form's top or left edge, or 15 clicks that miss, declares the
' runner the winner. Button1 then resets the flags, shots, colours and positions, and asks for a
' new level.
Option Strict Off
Option Explicit On
Public Class form20

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' STAThread puts the UI thread in a single-threaded apartment, which Windows Forms needs for
    ''' the form and its dialogs.
    ''' </summary>
    <System.STAThread()> Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New form20())
    End Sub

    ''' <summary>
    ''' Flag &amp;H1 makes the call asynchronous, so the click handlers return while the sound is
    ''' still playing.
    ''' </summary>
    Private Declare Function sndPlaySound Lib "winmm.dll" Alias "sndPlaySoundA" (ByVal lpszSoundName As String, ByVal uFlags As Integer) As Integer
    Dim cursor1 As New System.Windows.Forms.Cursor("C:\WINDOWS\Bullseye.cur")
    ''' <summary>
    ''' count1 and count2 are 1 once the matching target is hit and 0 from the start or after a
    ''' reset; shots counts clicks on the form outside the targets; level is the number of pixels a
    ''' target moves per key press.
    ''' </summary>
    Dim count1, count2, shots, level As Integer
    ''' <summary>
    ''' Runs alongside the label-specific click handlers, so every hit on either target plays the
    ''' explosion as well as marking the target.
    ''' </summary>
    Sub hit(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click, Label1.DoubleClick, Label2.Click, Label2.DoubleClick
        sndPlaySound("C:\WINDOWS\EXPLODE.wav", &H1)
    End Sub

    ''' <summary>
    ''' Black shows the target as hit. Setting count2 is what the key handler checks to decide
    ''' whether the shooter has won.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        Label2.BackColor = System.Drawing.Color.Black
        count2 = 1
        Label2.BringToFront()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs)

        Label1.BackColor = System.Drawing.Color.Black
        count1 = 1
        Label1.BringToFront()
    End Sub

    ''' <summary>
    ''' The labels' key presses go to this handler too, so the keys work whichever control has the
    ''' focus.
    ''' </summary>
    Private Sub form20_KeyPress(ByVal sender As Object, _
                                ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Label1.KeyPress, Label2.KeyPress, MyBase.KeyPress
        ' Targets move only while at least one of them is unhit; once both are hit, the next key
        ' press ends the round for the shooter.
        If count1 <> 1 Or count2 <> 1 Then
            Select Case Asc(e.KeyChar)
                ' Code 92 is the backslash key: it marks both targets hit at once, so the next key
                ' press declares the shooter the winner.
                Case 92
                    count1 = 1
                    count2 = 1
                    Label1.BackColor = System.Drawing.Color.Black
                    Label2.BackColor = System.Drawing.Color.Black
                ' Each key moves the two targets in opposite directions. For example, from Top 100
                ' at level 10, the fourteenth press of a takes Label1 to -40, which passes -32 and
                ' ends the round.
                Case Asc("a")
                    With Label1
                        .Top = .Top - level
                    End With
                    With Label2
                        .Top = .Top + level
                    End With
                    If Label1.Top <= -32 Then
                        System.Windows.Forms.MessageBox.Show("Running player wins!", "Winner")
                        Button1.Visible = True
                    End If
                ' The mirror of a: Label2 rises, and its own top edge is tested against -32.
                Case Asc("s")
                    With Label1
                        .Top = .Top + level
                    End With
                    With Label2
                        .Top = .Top - level
                    End With
                    If Label2.Top <= -32 Then
                        System.Windows.Forms.MessageBox.Show("Running player wins!", "Winner")
                        Button1.Visible = True
                    End If
                Case Asc("z")
                    With Label1
                        .Left = .Left - level
                    End With
                    With Label2
                        .Left = .Left + level
                    End With
                    ' The left edges have different limits, -42 for Label1 and -46 for Label2.
                    If Label1.Left <= -42 Then
                        System.Windows.Forms.MessageBox.Show("Running player wins!", "Winner")
                        Button1.Visible = True
                    End If
                Case Asc("x")
                    With Label1
                        .Left = .Left + level
                    End With
                    With Label2
                        .Left = .Left - level
                    End With
                    If Label2.Left <= -46 Then
                        System.Windows.Forms.MessageBox.Show("Running player wins!", "Winner")
                        Button1.Visible = True
                    End If
            End Select
        Else
            System.Windows.Forms.MessageBox.Show("Shooting player won!", "Winner")
            Button1.Visible = True
        End If
    End Sub

    Private Sub form20_Click(ByVal sender As Object, _
                            ByVal e As System.EventArgs) Handles MyBase.Click
        ' Clicks on the labels are handled by the label handlers, so only misses reach this count.
        shots = shots + 1
        sndPlaySound("C:\WINDOWS\LASER.wav", &H1)
        ' The test is for exactly 15, so the message appears once per round, until Button1 sets
        ' shots back to 0.
        If shots = 15 Then
            System.Windows.Forms.MessageBox.Show("Running player wins!", "Winner")
            Button1.Visible = True
        End If
    End Sub

    Private Sub form20_DoubleClick(ByVal sender As Object, _
                            ByVal e As System.EventArgs) Handles MyBase.DoubleClick
        ' A double-click on the background counts as a shot but plays no sound.
        shots = shots + 1
        If shots = 15 Then
            System.Windows.Forms.MessageBox.Show("Running player wins!", "Winner")
            Button1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' This handler sets the same hit state for Label1 that Label2_Click sets for Label2.
    ''' </summary>
    Private Sub Label1_Click_1(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles Label1.Click
        Label1.BringToFront()
        Label1.BackColor = System.Drawing.Color.Black
        count1 = 1
    End Sub

    Private Sub form20_Load(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles MyBase.Load

        ' For example, Width 300 gives 150, wherever the form stands on the screen; Label2 sits 32
        ' pixels further left, and both tops use Label1's height so they line up.
        Label1.Left = (0.5 * Me.Width)
        Label1.Top = Me.Height - (0.5 * Me.Height) - Label1.Height
        Label2.Left = (0.5 * Me.Width) - 32
        Label2.Top = Me.Height - (0.5 * Me.Height) - Label1.Height

        Me.Cursor = cursor1
        ' Val reads the number the text starts with, so empty, cancelled or non-numeric input gives 0,
        ' which leaves the targets still.
        level = Val(InputBox("To move the targets: use the a, s, x, and z keys! Enter level: ", "Level"))
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, _
                        ByVal e As System.EventArgs) Handles Button1.Click
        ' Clearing both flags and shots lets the key and click handlers start a fresh round.
        shots = 0
        Button1.Visible = False
        count1 = 0
        count2 = 0
        Label1.BackColor = System.Drawing.Color.Red
        Label2.BackColor = System.Drawing.Color.Blue
        ' These lines repeat the placement from Load, so each round starts from the same spot.
        Label1.Left = (0.5 * Me.Width)
        Label1.Top = Me.Height - (0.5 * Me.Height) - Label1.Height
        Label2.Left = (0.5 * Me.Width) - 32
        Label2.Top = Me.Height - (0.5 * Me.Height) - Label1.Height
        Me.Cursor = cursor1
        level = Val(InputBox("Enter level: ", "Level"))
        ' Mono leaves the focus, and so the keys, with the hidden button; the form takes them back.
        Me.Focus()
    End Sub
End Class
