' Runs a five-player dice game on one form. Each player's button rolls every die not set aside,
' shows each face from ImageList1, passes the six values to zonk.calculateroll and adds the
' resulting playerscore to that player's running total. Clicking a die label moves it 208 pixels
' right to save it (its chkroll flag becomes 1), so later rolls skip it, and saving all six puts
' every die back in play. A roll left at 0 ends the turn: the total drops back to the banked
' figure in Label15 to Label19 and the next button is enabled, while Button7 banks all totals into
' those labels and passes the turn the same way. Turn order lives only in which of Button1 to
' Button5 is Enabled, with Button5 handing back to Button1, and once any total reaches 5000 each
' finishing player's button is hidden until all five are gone and the winners are announced.
Option Strict On
Option Explicit On 
Public Class form21
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Builds the form's controls through InitializeComponent before any other code runs, so the
    ''' labels, buttons, check box, image list and timer used by the handlers below already exist
    ''' when the Load event fires.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Entry point. STAThread puts the UI thread in a single-threaded apartment, which Windows
    ''' Forms needs for dialogs such as the MessageBox calls used throughout this form.
    ''' </summary>
    <STAThread()> _
    Shared Sub Main()
        ' Application.Run shows the form and runs its message loop until the form closes, so every
        ' later step of the game happens inside the event handlers below.
        Application.Run(New form21)
    End Sub
#End Region
    ''' <summary>
    ''' Win32 call from winmm.dll, bound to its ANSI entry point. The handlers pass 1 for uFlags,
    ''' which is SND_ASYNC, so the call returns at once and the roll carries on while the sound
    ''' plays.
    ''' </summary>
    Private Declare Function sndPlaySound Lib "winmm.dll" Alias "sndPlaySoundA" (ByVal lpszSoundName As String, ByVal uFlags As Integer) As Integer
    ''' <summary>
    ''' Number of dice that were still in the rolling area when the bottoms check box was accepted.
    ''' calculatebottoms sets it and the roll handlers pass it to zonk.calculateroll. It is nonzero
    ''' only while CheckBox1 is checked and was accepted, because every other path through
    ''' calculatebottoms leaves it at 0.
    ''' </summary>
    Dim bottomscount As Integer
    ''' <summary>
    ''' 1 while the bottoms option is checked and accepted, 0 otherwise. Each roll passes it to
    ''' zonk.calculateroll and then forces it back to 0, so one acceptance covers exactly one roll.
    ''' </summary>
    Dim checkedbox As Integer
    ''' <summary>
    ''' One flag per die: 1 means the die's label has been moved to the saved area and the next roll
    ''' must not reroll it, 0 means it is in play. The Label click handlers toggle these, and a
    ''' bust, Button7 or saving all six dice clears them all.
    ''' </summary>
    Dim chkroll1, chkroll2, chkroll3, chkroll4, chkroll5, chkroll6 As Integer
    ''' <summary>
    ''' playerscore holds the points of the latest roll only. player1score to player5score are
    ''' running totals that already include the current turn's unbanked points; the banked totals
    ''' are the text of Label15 to Label19, and a bust reads those labels back to throw the turn's
    ''' points away.
    ''' </summary>
    Dim playerscore, player1score, player2score, player3score, player4score, player5score As Integer
    ''' <summary>
    ''' Each flag becomes 1 once its face value has shown on any die in any roll, by any player.
    ''' They go back to 0 only when a roll passes the straight check after zonk.calculateroll.
    ''' </summary>
    Dim bigone1, bigone2, bigone3, bigone4, bigone5, bigone6 As Integer
    ''' <summary>
    ''' Instance of zonk. The handlers below call zonk's roll and scoring routines through the type
    ''' name instead.
    ''' </summary>
    Dim roll As New zonk
    ''' <summary>
    ''' Face value of each die after the latest roll, from 1 to 6, or 0 when that die was saved and
    ''' not rolled. These are the values passed to zonk.calculateroll and used in the straight
    ''' check.
    ''' </summary>
    Dim dice1, dice2, dice3, dice4, dice5, dice6 As Integer
    ''' <summary>
    ''' Every roll sets this to 1, and Timer2 then keeps adding a random step to it and wrapping it,
    ''' so its value depends on how many ticks have passed since the last roll.
    ''' </summary>
    Dim x As Integer = 0
    ''' <summary>
    ''' Points gathered in the current turn, summed over its rolls. A bust sets it to 0, Button7
    ''' sets it to 0 when the turn passes, and Button6 displays it.
    ''' </summary>
    Dim totalpts As Integer
    ''' <summary>
    ''' Player 1's roll. The roll runs in a fixed order: reroll unsaved dice, draw the faces, score
    ''' them through zonk.calculateroll, show the score, reset the bottoms option, then either end
    ''' the turn on a 0 score or add the points to player1score. Button2_Click to Button5_Click
    ''' repeat these steps for the other players.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click 'player 1 roll
        ' The sound file path is fixed. Because of the asynchronous flag, the roll does not wait
        ' for the sound to finish.
        sndPlaySound("C:\WINDOWS\cointabl.wav", 1)
        ' Cleared before scoring so the score from the previous roll cannot carry into this roll's
        ' bust test.
        playerscore = 0
        x = 1
        'check which dice are saved on the board
        If chkroll1 = 0 Then zonk.roll1(dice1) Else dice1 = 0
        If chkroll2 = 0 Then zonk.roll2(dice2) Else dice2 = 0
        If chkroll3 = 0 Then zonk.roll3(dice3) Else dice3 = 0
        If chkroll4 = 0 Then zonk.roll4(dice4) Else dice4 = 0
        If chkroll5 = 0 Then zonk.roll5(dice5) Else dice5 = 0
        If chkroll6 = 0 Then zonk.roll6(dice6) Else dice6 = 0
        'convert to images
        Select Case dice1
            ' The ImageList1 index equals the face value, so image slot 0 is never drawn here.
            ' Each face also sets the matching bigone flag, so one roll of 2, 2, 5, 0, 0, 0 sets
            ' only bigone2 and bigone5.
            Case 1
                Label1.Image = ImageList1.Images.Item(1)
                bigone1 = 1
            Case 2
                Label1.Image = ImageList1.Images.Item(2)
                bigone2 = 1
            Case 3
                Label1.Image = ImageList1.Images.Item(3)
                bigone3 = 1
            Case 4
                Label1.Image = ImageList1.Images.Item(4)
                bigone4 = 1
            Case 5
                Label1.Image = ImageList1.Images.Item(5)
                bigone5 = 1
            Case 6
                Label1.Image = ImageList1.Images.Item(6)
                bigone6 = 1
        End Select

        ' Same face-to-image mapping as for the first die, applied to Label2. Every die updates
        ' the same shared bigone flags, so two dice showing 4 leave bigone4 at 1 just as one
        ' would.
        Select Case dice2
            Case 1
                Label2.Image = ImageList1.Images.Item(1)
                bigone1 = 1
            Case 2
                Label2.Image = ImageList1.Images.Item(2)
                bigone2 = 1
            Case 3
                Label2.Image = ImageList1.Images.Item(3)
                bigone3 = 1
            Case 4
                Label2.Image = ImageList1.Images.Item(4)
                bigone4 = 1
            Case 5
                Label2.Image = ImageList1.Images.Item(5)
                bigone5 = 1
            Case 6
                Label2.Image = ImageList1.Images.Item(6)
                bigone6 = 1
        End Select

        Select Case dice3
            Case 1
                bigone1 = 1
                Label3.Image = ImageList1.Images.Item(1)
            Case 2
                bigone2 = 1
                Label3.Image = ImageList1.Images.Item(2)
            Case 3
                bigone3 = 1
                Label3.Image = ImageList1.Images.Item(3)
            Case 4
                bigone4 = 1
                Label3.Image = ImageList1.Images.Item(4)
            Case 5
                bigone5 = 1
                Label3.Image = ImageList1.Images.Item(5)
            Case 6
                bigone6 = 1
                Label3.Image = ImageList1.Images.Item(6)
        End Select
        Select Case dice4
            Case 1
                bigone1 = 1
                Label4.Image = ImageList1.Images.Item(1)
            Case 2
                bigone2 = 1
                Label4.Image = ImageList1.Images.Item(2)
            Case 3
                bigone3 = 1
                Label4.Image = ImageList1.Images.Item(3)
            Case 4
                bigone4 = 1
                Label4.Image = ImageList1.Images.Item(4)
            Case 5
                bigone5 = 1
                Label4.Image = ImageList1.Images.Item(5)
            Case 6
                bigone6 = 1
                Label4.Image = ImageList1.Images.Item(6)

        End Select
        Select Case dice5
            Case 1
                bigone1 = 1
                Label5.Image = ImageList1.Images.Item(1)
            Case 2
                bigone2 = 1
                Label5.Image = ImageList1.Images.Item(2)
            Case 3
                bigone3 = 1
                Label5.Image = ImageList1.Images.Item(3)
            Case 4
                bigone4 = 1
                Label5.Image = ImageList1.Images.Item(4)
            Case 5
                bigone5 = 1
                Label5.Image = ImageList1.Images.Item(5)
            Case 6
                bigone6 = 1
                Label5.Image = ImageList1.Images.Item(6)

        End Select
        Select Case dice6
            Case 1
                bigone1 = 1
                Label6.Image = ImageList1.Images.Item(1)
            Case 2
                bigone2 = 1
                Label6.Image = ImageList1.Images.Item(2)
            Case 3
                bigone3 = 1
                Label6.Image = ImageList1.Images.Item(3)
            Case 4
                bigone4 = 1
                Label6.Image = ImageList1.Images.Item(4)
            Case 5
                bigone5 = 1
                Label6.Image = ImageList1.Images.Item(5)
            Case 6
                bigone6 = 1
                Label6.Image = ImageList1.Images.Item(6)

        End Select
        'call to calculate points
        zonk.calculateroll(dice1, dice2, dice3, dice4, dice5, dice6, playerscore, bottomscount, checkedbox)
        ' A sum of 21 together with a product of 720 happens only when the six dice show 1 to 6
        ' once each. A saved die counts as 0 and makes the product 0, so this needs all six dice
        ' rolled. Such a roll always contains a 5, so bigone5 is already 1 whenever the dice test
        ' passes, and every bigone flag is cleared.
        If ((dice1 + dice2 + dice3 + dice4 + dice5 + dice6 = 21) And (dice1 * dice2 * dice3 * dice4 * dice5 * dice6 = 720)) And bigone5 = 1 Then
            bigone1 = 0
            bigone2 = 0
            bigone3 = 0
            bigone4 = 0
            bigone5 = 0
            bigone6 = 0
        End If
        'show points
        MessageBox.Show(CStr(playerscore))
        'put bottoms option back to not checked since they have already been used
        CheckBox1.Checked = False
        ' Setting CheckBox1.Checked to False raises CheckedChanged when the box was checked, and
        ' calculatebottoms then clears bottomscount and checkedbox. When the box was already clear
        ' no event fires, so checkedbox is also cleared here directly, and bottoms never applies
        ' to more than one roll.
        checkedbox = 0
        ' A score of 0 from zonk.calculateroll ends player 1's turn. Button1 is disabled and
        ' greyed out, and Button2 is enabled and shown gray as the active button.
        If playerscore = 0 Then 'if they bust then its next players turn
            totalpts = 0
            Button1.Enabled = False
            Button1.BackColor = System.Drawing.Color.Transparent
            Button2.Enabled = True
            Button2.BackColor = System.Drawing.Color.Gray
            ' Reloads the banked total from Label15 and drops the unbanked points of this turn.
            ' Example: Label15 shows 1000, the player rolls 300 and then 200, so player1score
            ' reaches 1500, then a 0 roll sets it back to 1000.
            player1score = CInt(Label15.Text)
            ' Once anyone's total is 5000 or more, the player whose turn just ended loses their
            ' button. A hidden button cannot be clicked, so each player drops out as their turn
            ' finishes.
            If player1score >= 5000 Or player2score >= 5000 Or player3score >= 5000 Or player4score >= 5000 Or _
            player5score >= 5000 Then Button1.Visible = False
            'clear slots
            chkroll1 = 0
            chkroll2 = 0
            chkroll3 = 0
            chkroll4 = 0
            chkroll5 = 0
            chkroll6 = 0
            ' Dice labels return to their rolling positions, 80, 136 and 192, which are all under
            ' the 256 boundary used by the click handlers and calculatebottoms. Together with the
            ' cleared chkroll flags, this gives the next player all six dice.
            Label1.Left = 80
            Label2.Left = 136
            Label3.Left = 192
            Label4.Left = 80
            Label5.Left = 136
            Label6.Left = 192
            ' Rewrites all five score labels. The busting player's label gets the restored banked
            ' total, and the others get their current totals, which were banked when their own
            ' turns ended.
            Label15.Text = CStr(player1score)
            Label16.Text = CStr(player2score)
            Label17.Text = CStr(player3score)
            Label18.Text = CStr(player4score)
            Label19.Text = CStr(player5score)
            ' The game ends only when all five buttons are hidden. Each player whose total is at
            ' least every other total gets a message, so ties produce several messages. Example:
            ' totals of 5200, 5200, 3000, 0 and 0 announce both Player 1 and Player 2.
            If Button1.Visible = False And Button2.Visible = False And _
            Button3.Visible = False And Button4.Visible = False And Button5.Visible = False Then
                If player1score >= player2score And player1score >= player3score And _
                player1score >= player4score And player1score >= player5score Then
                    MessageBox.Show("Player 1 Wins!", "Player 1 Wins!")
                End If
                If player2score >= player1score And player2score >= player3score And _
                player2score >= player4score And player2score >= player5score Then
                    MessageBox.Show("Player 2 Wins!", "Player 2 Wins!")
                End If
                If player3score >= player2score And player3score >= player1score And _
                player3score >= player4score And player3score >= player5score Then
                    MessageBox.Show("Player 3 Wins!", "Player 3 Wins!")
                End If
                If player4score >= player2score And player4score >= player3score And _
                player4score >= player1score And player4score >= player5score Then
                    MessageBox.Show("Player 4 Wins!", "Player 4 Wins!")
                End If
                If player5score >= player2score And player5score >= player3score And _
                player5score >= player4score And player5score >= player1score Then
                    MessageBox.Show("Player 5 Wins!", "Player 5 Wins!")
                End If


            End If

        Else 'they didn't bust so they get to choose again to pick up or not
            ' A scoring roll adds straight into the running total and the turn stays with player
            ' 1. Nothing is written to Label15 here, so these points stay unbanked until Button7
            ' is pressed and are lost on a later bust.
            player1score = player1score + playerscore
            ' Same end-of-game test and tie rule as in the bust branch, run against the total that
            ' now includes this roll.
            If Button1.Visible = False And Button2.Visible = False And _
            Button3.Visible = False And Button4.Visible = False And Button5.Visible = False Then
                If player1score >= player2score And player1score >= player3score And _
                player1score >= player4score And player1score >= player5score Then
                    MessageBox.Show("Player 1 Wins!", "Player 1 Wins!")
                End If
                If player2score >= player1score And player2score >= player3score And _
                player2score >= player4score And player2score >= player5score Then
                    MessageBox.Show("Player 2 Wins!", "Player 2 Wins!")
                End If
                If player3score >= player2score And player3score >= player1score And _
                player3score >= player4score And player3score >= player5score Then
                    MessageBox.Show("Player 3 Wins!", "Player 3 Wins!")
                End If
                If player4score >= player2score And player4score >= player3score And _
                player4score >= player1score And player4score >= player5score Then
                    MessageBox.Show("Player 4 Wins!", "Player 4 Wins!")
                End If
                If player5score >= player2score And player5score >= player3score And _
                player5score >= player4score And player5score >= player1score Then
                    MessageBox.Show("Player 5 Wins!", "Player 5 Wins!")
                End If


            End If
        End If
        ' After a bust, totalpts was just set to 0 and playerscore is 0, so it stays 0. After a
        ' scoring roll it grows by this roll: rolls of 300 and then 150 leave 450 for Button6 to
        ' show.
        totalpts = totalpts + playerscore
    End Sub

    ''' <summary>
    ''' Player 2's roll. It follows the same steps as Button1_Click, but the points go into
    ''' player2score, the banked total is read from Label16, and a bust hands the turn to Button3.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        sndPlaySound("C:\WINDOWS\cointabl.wav", 1)
        x = 1
        playerscore = 0
        ' Saved dice are forced to 0 and skip rerolling, exactly as in player 1's roll. The
        ' chkroll flags belong to the board, not to a player, and are only cleared when a turn
        ' ends or all six dice are saved.
        If chkroll1 = 0 Then zonk.roll1(dice1) Else dice1 = 0
        If chkroll2 = 0 Then zonk.roll2(dice2) Else dice2 = 0
        If chkroll3 = 0 Then zonk.roll3(dice3) Else dice3 = 0
        If chkroll4 = 0 Then zonk.roll4(dice4) Else dice4 = 0
        If chkroll5 = 0 Then zonk.roll5(dice5) Else dice5 = 0
        If chkroll6 = 0 Then zonk.roll6(dice6) Else dice6 = 0
        ' Face to image index and bigone flag, as in player 1's roll. A 0 for a saved die leaves
        ' the label's previous image.
        Select Case dice1
            Case 1
                Label1.Image = ImageList1.Images.Item(1)
                bigone1 = 1
            Case 2
                Label1.Image = ImageList1.Images.Item(2)
                bigone2 = 1
            Case 3
                Label1.Image = ImageList1.Images.Item(3)
                bigone3 = 1
            Case 4
                Label1.Image = ImageList1.Images.Item(4)
                bigone4 = 1
            Case 5
                Label1.Image = ImageList1.Images.Item(5)
                bigone5 = 1
            Case 6
                Label1.Image = ImageList1.Images.Item(6)
                bigone6 = 1
        End Select

        Select Case dice2
            Case 1
                Label2.Image = ImageList1.Images.Item(1)
                bigone1 = 1
            Case 2
                Label2.Image = ImageList1.Images.Item(2)
                bigone2 = 1
            Case 3
                Label2.Image = ImageList1.Images.Item(3)
                bigone3 = 1
            Case 4
                Label2.Image = ImageList1.Images.Item(4)
                bigone4 = 1
            Case 5
                Label2.Image = ImageList1.Images.Item(5)
                bigone5 = 1
            Case 6
                Label2.Image = ImageList1.Images.Item(6)
                bigone6 = 1
        End Select

        Select Case dice3
            Case 1
                bigone1 = 1
                Label3.Image = ImageList1.Images.Item(1)
            Case 2
                bigone2 = 1
                Label3.Image = ImageList1.Images.Item(2)
            Case 3
                bigone3 = 1
                Label3.Image = ImageList1.Images.Item(3)
            Case 4
                bigone4 = 1
                Label3.Image = ImageList1.Images.Item(4)
            Case 5
                bigone5 = 1
                Label3.Image = ImageList1.Images.Item(5)
            Case 6
                bigone6 = 1
                Label3.Image = ImageList1.Images.Item(6)
        End Select
        Select Case dice4
            Case 1
                bigone1 = 1
                Label4.Image = ImageList1.Images.Item(1)
            Case 2
                bigone2 = 1
                Label4.Image = ImageList1.Images.Item(2)
            Case 3
                bigone3 = 1
                Label4.Image = ImageList1.Images.Item(3)
            Case 4
                bigone4 = 1
                Label4.Image = ImageList1.Images.Item(4)
            Case 5
                bigone5 = 1
                Label4.Image = ImageList1.Images.Item(5)
            Case 6
                bigone6 = 1
                Label4.Image = ImageList1.Images.Item(6)
        End Select
        Select Case dice5
            Case 1
                bigone1 = 1
                Label5.Image = ImageList1.Images.Item(1)
            Case 2
                bigone2 = 1
                Label5.Image = ImageList1.Images.Item(2)
            Case 3
                bigone3 = 1
                Label5.Image = ImageList1.Images.Item(3)
            Case 4
                bigone4 = 1
                Label5.Image = ImageList1.Images.Item(4)
            Case 5
                bigone5 = 1
                Label5.Image = ImageList1.Images.Item(5)
            Case 6
                bigone6 = 1
                Label5.Image = ImageList1.Images.Item(6)
        End Select
        Select Case dice6
            Case 1
                bigone1 = 1
                Label6.Image = ImageList1.Images.Item(1)
            Case 2
                bigone2 = 1
                Label6.Image = ImageList1.Images.Item(2)
            Case 3
                bigone3 = 1
                Label6.Image = ImageList1.Images.Item(3)
            Case 4
                bigone4 = 1
                Label6.Image = ImageList1.Images.Item(4)
            Case 5
                bigone5 = 1
                Label6.Image = ImageList1.Images.Item(5)
            Case 6
                bigone6 = 1
                Label6.Image = ImageList1.Images.Item(6)
        End Select
        ' call to calculate points
        zonk.calculateroll(dice1, dice2, dice3, dice4, dice5, dice6, playerscore, bottomscount, checkedbox)
        ' Straight test: all six dice show 1 to 6 once each, which is the only way to get a sum of
        ' 21 and a product of 720. On a pass, every bigone flag is cleared.
        If ((dice1 + dice2 + dice3 + dice4 + dice5 + dice6 = 21) And (dice1 * dice2 * dice3 * dice4 * dice5 * dice6 = 720)) And bigone5 = 1 Then
            bigone1 = 0
            bigone2 = 0
            bigone3 = 0
            bigone4 = 0
            bigone5 = 0
            bigone6 = 0
        End If
        'show score
        MessageBox.Show(CStr(playerscore))
        'change bottoms checkbox back so it can be chosen again
        CheckBox1.Checked = False
        ' Also cleared directly because no CheckedChanged event fires when the box was already
        ' unchecked.
        checkedbox = 0
        ' A score of 0 ends player 2's turn and activates Button3.
        If playerscore = 0 Then
            totalpts = 0
            Button2.Enabled = False
            Button2.BackColor = System.Drawing.Color.Transparent
            Button3.Enabled = True
            Button3.BackColor = System.Drawing.Color.Gray
            ' Restores player 2's banked total from Label16. Any points added to player2score
            ' during this turn are discarded.
            player2score = CInt(Label16.Text)
            ' Hides Button2 once any total has reached 5000. A player who banks above 5000 with
            ' Button7 is hidden at that moment, and the others are hidden as each of their turns
            ' ends.
            If player1score >= 5000 Or player2score >= 5000 Or player3score >= 5000 Or player4score >= 5000 Or _
            player5score >= 5000 Then Button2.Visible = False
            'clear slots
            chkroll1 = 0
            chkroll2 = 0
            chkroll3 = 0
            chkroll4 = 0
            chkroll5 = 0
            chkroll6 = 0
            ' Home positions for the six dice. These must stay below 256 while the saved
            ' positions, 208 further right, stay above it, or the saved tests in the click
            ' handlers and calculatebottoms would misread them.
            Label1.Left = 80
            Label2.Left = 136
            Label3.Left = 192
            Label4.Left = 80
            Label5.Left = 136
            Label6.Left = 192
            Label15.Text = CStr(player1score)
            Label16.Text = CStr(player2score)
            Label17.Text = CStr(player3score)
            Label18.Text = CStr(player4score)
            Label19.Text = CStr(player5score)
            ' Winner announcement once every player button is hidden. Ties announce every tied
            ' player.
            If Button1.Visible = False And Button2.Visible = False And _
            Button3.Visible = False And Button4.Visible = False And Button5.Visible = False Then
                If player1score >= player2score And player1score >= player3score And _
                player1score >= player4score And player1score >= player5score Then
                    MessageBox.Show("Player 1 Wins!", "Player 1 Wins!")
                End If
                If player2score >= player1score And player2score >= player3score And _
                player2score >= player4score And player2score >= player5score Then
                    MessageBox.Show("Player 2 Wins!", "Player 2 Wins!")
                End If
                If player3score >= player2score And player3score >= player1score And _
                player3score >= player4score And player3score >= player5score Then
                    MessageBox.Show("Player 3 Wins!", "Player 3 Wins!")
                End If
                If player4score >= player2score And player4score >= player3score And _
                player4score >= player1score And player4score >= player5score Then
                    MessageBox.Show("Player 4 Wins!", "Player 4 Wins!")
                End If
                If player5score >= player2score And player5score >= player3score And _
                player5score >= player4score And player5score >= player1score Then
                    MessageBox.Show("Player 5 Wins!", "Player 5 Wins!")
                End If


            End If
        Else
            ' Scoring roll: points go into player 2's running total only, and Label16 keeps the
            ' banked figure.
            player2score = player2score + playerscore
            If Button1.Visible = False And Button2.Visible = False And _
            Button3.Visible = False And Button4.Visible = False And Button5.Visible = False Then
                If player1score >= player2score And player1score >= player3score And _
                player1score >= player4score And player1score >= player5score Then
                    MessageBox.Show("Player 1 Wins!", "Player 1 Wins!")
                End If
                If player2score >= player1score And player2score >= player3score And _
                player2score >= player4score And player2score >= player5score Then
                    MessageBox.Show("Player 2 Wins!", "Player 2 Wins!")
                End If
                If player3score >= player2score And player3score >= player1score And _
                player3score >= player4score And player3score >= player5score Then
                    MessageBox.Show("Player 3 Wins!", "Player 3 Wins!")
                End If
                If player4score >= player2score And player4score >= player3score And _
                player4score >= player1score And player4score >= player5score Then
                    MessageBox.Show("Player 4 Wins!", "Player 4 Wins!")
                End If
                If player5score >= player2score And player5score >= player3score And _
                player5score >= player4score And player5score >= player1score Then
                    MessageBox.Show("Player 5 Wins!", "Player 5 Wins!")
                End If


            End If
        End If
        ' Adds this roll to the turn total shown by Button6. After a bust the sum stays at 0.
        totalpts = totalpts + playerscore
    End Sub

    ''' <summary>
    ''' Player 3's roll, with player3score and Label17. A bust passes the turn to Button4.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        sndPlaySound("C:\WINDOWS\cointabl.wav", 1)
        playerscore = 0
        x = 1
        ' chkroll 1 means the die is saved and becomes 0 for this roll.
        If chkroll1 = 0 Then zonk.roll1(dice1) Else dice1 = 0
        If chkroll2 = 0 Then zonk.roll2(dice2) Else dice2 = 0
        If chkroll3 = 0 Then zonk.roll3(dice3) Else dice3 = 0
        If chkroll4 = 0 Then zonk.roll4(dice4) Else dice4 = 0
        If chkroll5 = 0 Then zonk.roll5(dice5) Else dice5 = 0
        If chkroll6 = 0 Then zonk.roll6(dice6) Else dice6 = 0
        ' Face value selects both the ImageList1 index and the bigone flag that is set.
        Select Case dice1
            Case 1
                Label1.Image = ImageList1.Images.Item(1)
                bigone1 = 1
            Case 2
                Label1.Image = ImageList1.Images.Item(2)
                bigone2 = 1
            Case 3
                Label1.Image = ImageList1.Images.Item(3)
                bigone3 = 1
            Case 4
                Label1.Image = ImageList1.Images.Item(4)
                bigone4 = 1
            Case 5
                Label1.Image = ImageList1.Images.Item(5)
                bigone5 = 1
            Case 6
                Label1.Image = ImageList1.Images.Item(6)
                bigone6 = 1
        End Select

        Select Case dice2
            Case 1
                Label2.Image = ImageList1.Images.Item(1)
                bigone1 = 1
            Case 2
                Label2.Image = ImageList1.Images.Item(2)
                bigone2 = 1
            Case 3
                Label2.Image = ImageList1.Images.Item(3)
                bigone3 = 1
            Case 4
                Label2.Image = ImageList1.Images.Item(4)
                bigone4 = 1
            Case 5
                Label2.Image = ImageList1.Images.Item(5)
                bigone5 = 1
            Case 6
                Label2.Image = ImageList1.Images.Item(6)
                bigone6 = 1
        End Select

        Select Case dice3
            Case 1
                bigone1 = 1
                Label3.Image = ImageList1.Images.Item(1)
            Case 2
                bigone2 = 1
                Label3.Image = ImageList1.Images.Item(2)
            Case 3
                bigone3 = 1
                Label3.Image = ImageList1.Images.Item(3)
            Case 4
                bigone4 = 1
                Label3.Image = ImageList1.Images.Item(4)
            Case 5
                bigone5 = 1
                Label3.Image = ImageList1.Images.Item(5)
            Case 6
                bigone6 = 1
                Label3.Image = ImageList1.Images.Item(6)
        End Select
        Select Case dice4
            Case 1
                bigone1 = 1
                Label4.Image = ImageList1.Images.Item(1)
            Case 2
                bigone2 = 1
                Label4.Image = ImageList1.Images.Item(2)
            Case 3
                bigone3 = 1
                Label4.Image = ImageList1.Images.Item(3)
            Case 4
                bigone4 = 1
                Label4.Image = ImageList1.Images.Item(4)
            Case 5
                bigone5 = 1
                Label4.Image = ImageList1.Images.Item(5)
            Case 6
                bigone6 = 1
                Label4.Image = ImageList1.Images.Item(6)
        End Select
        Select Case dice5
            Case 1
                bigone1 = 1
                Label5.Image = ImageList1.Images.Item(1)
            Case 2
                bigone2 = 1
                Label5.Image = ImageList1.Images.Item(2)
            Case 3
                bigone3 = 1
                Label5.Image = ImageList1.Images.Item(3)
            Case 4
                bigone4 = 1
                Label5.Image = ImageList1.Images.Item(4)
            Case 5
                bigone5 = 1
                Label5.Image = ImageList1.Images.Item(5)
            Case 6
                bigone6 = 1
                Label5.Image = ImageList1.Images.Item(6)
        End Select
        Select Case dice6
            Case 1
                bigone1 = 1
                Label6.Image = ImageList1.Images.Item(1)
            Case 2
                bigone2 = 1
                Label6.Image = ImageList1.Images.Item(2)
            Case 3
                bigone3 = 1
                Label6.Image = ImageList1.Images.Item(3)
            Case 4
                bigone4 = 1
                Label6.Image = ImageList1.Images.Item(4)
            Case 5
                bigone5 = 1
                Label6.Image = ImageList1.Images.Item(5)
            Case 6
                bigone6 = 1
                Label6.Image = ImageList1.Images.Item(6)
        End Select
        ' Scores the six values. playerscore is 0 going in, and whatever it holds afterwards
        ' decides between continuing the turn and busting.
        zonk.calculateroll(dice1, dice2, dice3, dice4, dice5, dice6, playerscore, bottomscount, checkedbox)
        ' Straight test, identical to the other players' rolls.
        If ((dice1 + dice2 + dice3 + dice4 + dice5 + dice6 = 21) And (dice1 * dice2 * dice3 * dice4 * dice5 * dice6 = 720)) And bigone5 = 1 Then
            bigone1 = 0
            bigone2 = 0
            bigone3 = 0
            bigone4 = 0
            bigone5 = 0
            bigone6 = 0
        End If
        'show score
        MessageBox.Show(CStr(playerscore))
        'change bottoms back to unchecked
        CheckBox1.Checked = False
        ' Resets the bottoms state for the next roll, covering the case where the box was never
        ' checked.
        checkedbox = 0
        ' A 0 score ends player 3's turn and activates Button4.
        If playerscore = 0 Then 'get next player
            totalpts = 0
            Button3.Enabled = False
            Button3.BackColor = System.Drawing.Color.Transparent
            Button4.Enabled = True
            Button4.BackColor = System.Drawing.Color.Gray
            ' Example: Label17 shows 2350 and player3score has reached 2950 this turn, so a 0 roll
            ' puts it back to 2350.
            player3score = CInt(Label17.Text)
            ' 5000 rule: the finishing player's button disappears once anyone has reached the
            ' target.
            If player1score >= 5000 Or player2score >= 5000 Or player3score >= 5000 Or player4score >= 5000 Or _
            player5score >= 5000 Then Button3.Visible = False
            'clear slots
            chkroll1 = 0
            chkroll2 = 0
            chkroll3 = 0
            chkroll4 = 0
            chkroll5 = 0
            chkroll6 = 0
            ' Back to the rolling positions with all chkroll flags cleared, so the next player
            ' rolls all six dice.
            Label1.Left = 80
            Label2.Left = 136
            Label3.Left = 192
            Label4.Left = 80
            Label5.Left = 136
            Label6.Left = 192
            Label15.Text = CStr(player1score)
            Label16.Text = CStr(player2score)
            Label17.Text = CStr(player3score)
            Label18.Text = CStr(player4score)
            Label19.Text = CStr(player5score)
            ' Game over only when all five buttons are hidden. Any player holding the top total,
            ' including ties, is announced.
            If Button1.Visible = False And Button2.Visible = False And _
            Button3.Visible = False And Button4.Visible = False And Button5.Visible = False Then
                If player1score >= player2score And player1score >= player3score And _
                player1score >= player4score And player1score >= player5score Then
                    MessageBox.Show("Player 1 Wins!", "Player 1 Wins!")
                End If
                If player2score >= player1score And player2score >= player3score And _
                player2score >= player4score And player2score >= player5score Then
                    MessageBox.Show("Player 2 Wins!", "Player 2 Wins!")
                End If
                If player3score >= player2score And player3score >= player1score And _
                player3score >= player4score And player3score >= player5score Then
                    MessageBox.Show("Player 3 Wins!", "Player 3 Wins!")
                End If
                If player4score >= player2score And player4score >= player3score And _
                player4score >= player1score And player4score >= player5score Then
                    MessageBox.Show("Player 4 Wins!", "Player 4 Wins!")
                End If
                If player5score >= player2score And player5score >= player3score And _
                player5score >= player4score And player5score >= player1score Then
                    MessageBox.Show("Player 5 Wins!", "Player 5 Wins!")
                End If


            End If
        Else
            ' Scoring roll: unbanked points are added to player3score.
            player3score = player3score + playerscore
            If Button1.Visible = False And Button2.Visible = False And _
            Button3.Visible = False And Button4.Visible = False And Button5.Visible = False Then
                If player1score >= player2score And player1score >= player3score And _
                player1score >= player4score And player1score >= player5score Then
                    MessageBox.Show("Player 1 Wins!", "Player 1 Wins!")
                End If
                If player2score >= player1score And player2score >= player3score And _
                player2score >= player4score And player2score >= player5score Then
                    MessageBox.Show("Player 2 Wins!", "Player 2 Wins!")
                End If
                If player3score >= player2score And player3score >= player1score And _
                player3score >= player4score And player3score >= player5score Then
                    MessageBox.Show("Player 3 Wins!", "Player 3 Wins!")
                End If
                If player4score >= player2score And player4score >= player3score And _
                player4score >= player1score And player4score >= player5score Then
                    MessageBox.Show("Player 4 Wins!", "Player 4 Wins!")
                End If
                If player5score >= player2score And player5score >= player3score And _
                player5score >= player4score And player5score >= player1score Then
                    MessageBox.Show("Player 5 Wins!", "Player 5 Wins!")
                End If


            End If

        End If
        ' Turn total for Button6.
        totalpts = totalpts + playerscore
    End Sub

    ''' <summary>
    ''' Player 4's roll, with player4score and Label18. A bust passes the turn to Button5.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        sndPlaySound("C:\WINDOWS\cointabl.wav", 1)
        playerscore = 0
        x = 1
        ' Saved dice are not rerolled and read 0.
        If chkroll1 = 0 Then zonk.roll1(dice1) Else dice1 = 0
        If chkroll2 = 0 Then zonk.roll2(dice2) Else dice2 = 0
        If chkroll3 = 0 Then zonk.roll3(dice3) Else dice3 = 0
        If chkroll4 = 0 Then zonk.roll4(dice4) Else dice4 = 0
        If chkroll5 = 0 Then zonk.roll5(dice5) Else dice5 = 0
        If chkroll6 = 0 Then zonk.roll6(dice6) Else dice6 = 0
        ' Face to image and bigone flag mapping, the same for every die.
        Select Case dice1
            Case 1
                Label1.Image = ImageList1.Images.Item(1)
                bigone1 = 1
            Case 2
                Label1.Image = ImageList1.Images.Item(2)
                bigone2 = 1
            Case 3
                Label1.Image = ImageList1.Images.Item(3)
                bigone3 = 1
            Case 4
                Label1.Image = ImageList1.Images.Item(4)
                bigone4 = 1
            Case 5
                Label1.Image = ImageList1.Images.Item(5)
                bigone5 = 1
            Case 6
                Label1.Image = ImageList1.Images.Item(6)
                bigone6 = 1
        End Select

        Select Case dice2
            Case 1
                Label2.Image = ImageList1.Images.Item(1)
                bigone1 = 1
            Case 2
                Label2.Image = ImageList1.Images.Item(2)
                bigone2 = 1
            Case 3
                Label2.Image = ImageList1.Images.Item(3)
                bigone3 = 1
            Case 4
                Label2.Image = ImageList1.Images.Item(4)
                bigone4 = 1
            Case 5
                Label2.Image = ImageList1.Images.Item(5)
                bigone5 = 1
            Case 6
                Label2.Image = ImageList1.Images.Item(6)
                bigone6 = 1
        End Select

        Select Case dice3
            Case 1
                bigone1 = 1
                Label3.Image = ImageList1.Images.Item(1)
            Case 2
                bigone2 = 1
                Label3.Image = ImageList1.Images.Item(2)
            Case 3
                bigone3 = 1
                Label3.Image = ImageList1.Images.Item(3)
            Case 4
                bigone4 = 1
                Label3.Image = ImageList1.Images.Item(4)
            Case 5
                bigone5 = 1
                Label3.Image = ImageList1.Images.Item(5)
            Case 6
                bigone6 = 1
                Label3.Image = ImageList1.Images.Item(6)
        End Select
        Select Case dice4
            Case 1
                bigone1 = 1
                Label4.Image = ImageList1.Images.Item(1)
            Case 2
                bigone2 = 1
                Label4.Image = ImageList1.Images.Item(2)
            Case 3
                bigone3 = 1
                Label4.Image = ImageList1.Images.Item(3)
            Case 4
                bigone4 = 1
                Label4.Image = ImageList1.Images.Item(4)
            Case 5
                bigone5 = 1
                Label4.Image = ImageList1.Images.Item(5)
            Case 6
                bigone6 = 1
                Label4.Image = ImageList1.Images.Item(6)
        End Select
        Select Case dice5
            Case 1
                bigone1 = 1
                Label5.Image = ImageList1.Images.Item(1)
            Case 2
                bigone2 = 1
                Label5.Image = ImageList1.Images.Item(2)
            Case 3
                bigone3 = 1
                Label5.Image = ImageList1.Images.Item(3)
            Case 4
                bigone4 = 1
                Label5.Image = ImageList1.Images.Item(4)
            Case 5
                bigone5 = 1
                Label5.Image = ImageList1.Images.Item(5)
            Case 6
                bigone6 = 1
                Label5.Image = ImageList1.Images.Item(6)
        End Select
        Select Case dice6
            Case 1
                bigone1 = 1
                Label6.Image = ImageList1.Images.Item(1)
            Case 2
                bigone2 = 1
                Label6.Image = ImageList1.Images.Item(2)
            Case 3
                bigone3 = 1
                Label6.Image = ImageList1.Images.Item(3)
            Case 4
                bigone4 = 1
                Label6.Image = ImageList1.Images.Item(4)
            Case 5
                bigone5 = 1
                Label6.Image = ImageList1.Images.Item(5)
            Case 6
                bigone6 = 1
                Label6.Image = ImageList1.Images.Item(6)
        End Select
        ' Scores the roll from the six values and the current bottoms state.
        zonk.calculateroll(dice1, dice2, dice3, dice4, dice5, dice6, playerscore, bottomscount, checkedbox)
        ' Straight test: only 1 to 6 on all six rolled dice gives sum 21 and product 720.
        If ((dice1 + dice2 + dice3 + dice4 + dice5 + dice6 = 21) And (dice1 * dice2 * dice3 * dice4 * dice5 * dice6 = 720)) And bigone5 = 1 Then
            bigone1 = 0
            bigone2 = 0
            bigone3 = 0
            bigone4 = 0
            bigone5 = 0
            bigone6 = 0
        End If
        'show score
        MessageBox.Show(CStr(playerscore))
        'make bottoms option back to unchecked so it can be checked again
        CheckBox1.Checked = False
        ' Forces the bottoms flag off after every roll.
        checkedbox = 0
        ' A 0 score ends player 4's turn and activates Button5.
        If playerscore = 0 Then 'go next player
            totalpts = 0
            Button4.Enabled = False
            Button4.BackColor = System.Drawing.Color.Transparent
            Button5.Enabled = True
            Button5.BackColor = System.Drawing.Color.Gray
            ' Restores player 4's banked total from Label18, dropping this turn's points.
            player4score = CInt(Label18.Text)
            ' 5000 rule for player 4's button.
            If player1score >= 5000 Or player2score >= 5000 Or player3score >= 5000 Or player4score >= 5000 Or _
            player5score >= 5000 Then Button4.Visible = False
            'clear slots
            chkroll1 = 0
            chkroll2 = 0
            chkroll3 = 0
            chkroll4 = 0
            chkroll5 = 0
            chkroll6 = 0
            ' Puts every die back into play for the next player.
            Label1.Left = 80
            Label2.Left = 136
            Label3.Left = 192
            Label4.Left = 80
            Label5.Left = 136
            Label6.Left = 192
            Label15.Text = CStr(player1score)
            Label16.Text = CStr(player2score)
            Label17.Text = CStr(player3score)
            Label18.Text = CStr(player4score)
            Label19.Text = CStr(player5score)
            ' Winner check with the same tie behaviour as the other players' rolls.
            If Button1.Visible = False And Button2.Visible = False And _
            Button3.Visible = False And Button4.Visible = False And Button5.Visible = False Then
                If player1score >= player2score And player1score >= player3score And _
                player1score >= player4score And player1score >= player5score Then
                    MessageBox.Show("Player 1 Wins!", "Player 1 Wins!")
                End If
                If player2score >= player1score And player2score >= player3score And _
                player2score >= player4score And player2score >= player5score Then
                    MessageBox.Show("Player 2 Wins!", "Player 2 Wins!")
                End If
                If player3score >= player2score And player3score >= player1score And _
                player3score >= player4score And player3score >= player5score Then
                    MessageBox.Show("Player 3 Wins!", "Player 3 Wins!")
                End If
                If player4score >= player2score And player4score >= player3score And _
                player4score >= player1score And player4score >= player5score Then
                    MessageBox.Show("Player 4 Wins!", "Player 4 Wins!")
                End If
                If player5score >= player2score And player5score >= player3score And _
                player5score >= player4score And player5score >= player1score Then
                    MessageBox.Show("Player 5 Wins!", "Player 5 Wins!")
                End If


            End If
        Else
            ' Scoring roll: points are added to player4score, and Label18 is unchanged.
            player4score = player4score + playerscore
            If Button1.Visible = False And Button2.Visible = False And _
            Button3.Visible = False And Button4.Visible = False And Button5.Visible = False Then
                If player1score >= player2score And player1score >= player3score And _
                player1score >= player4score And player1score >= player5score Then
                    MessageBox.Show("Player 1 Wins!", "Player 1 Wins!")
                End If
                If player2score >= player1score And player2score >= player3score And _
                player2score >= player4score And player2score >= player5score Then
                    MessageBox.Show("Player 2 Wins!", "Player 2 Wins!")
                End If
                If player3score >= player2score And player3score >= player1score And _
                player3score >= player4score And player3score >= player5score Then
                    MessageBox.Show("Player 3 Wins!", "Player 3 Wins!")
                End If
                If player4score >= player2score And player4score >= player3score And _
                player4score >= player1score And player4score >= player5score Then
                    MessageBox.Show("Player 4 Wins!", "Player 4 Wins!")
                End If
                If player5score >= player2score And player5score >= player3score And _
                player5score >= player4score And player5score >= player1score Then
                    MessageBox.Show("Player 5 Wins!", "Player 5 Wins!")
                End If


            End If
        End If
        ' Adds the roll to the turn total.
        totalpts = totalpts + playerscore
    End Sub

    ''' <summary>
    ''' Player 5's roll, with player5score and Label19. A bust wraps the turn back to Button1, which
    ''' closes the cycle of five buttons.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        sndPlaySound("C:\WINDOWS\cointabl.wav", 1)
        playerscore = 0
        x = 1
        ' Saved dice are forced to 0.
        If chkroll1 = 0 Then zonk.roll1(dice1) Else dice1 = 0
        If chkroll2 = 0 Then zonk.roll2(dice2) Else dice2 = 0
        If chkroll3 = 0 Then zonk.roll3(dice3) Else dice3 = 0
        If chkroll4 = 0 Then zonk.roll4(dice4) Else dice4 = 0
        If chkroll5 = 0 Then zonk.roll5(dice5) Else dice5 = 0
        If chkroll6 = 0 Then zonk.roll6(dice6) Else dice6 = 0
        ' The face value picks the image index and the bigone flag.
        Select Case dice1
            Case 1
                Label1.Image = ImageList1.Images.Item(1)
                bigone1 = 1
            Case 2
                Label1.Image = ImageList1.Images.Item(2)
                bigone2 = 1
            Case 3
                Label1.Image = ImageList1.Images.Item(3)
                bigone3 = 1
            Case 4
                Label1.Image = ImageList1.Images.Item(4)
                bigone4 = 1
            Case 5
                Label1.Image = ImageList1.Images.Item(5)
                bigone5 = 1
            Case 6
                Label1.Image = ImageList1.Images.Item(6)
                bigone6 = 1
        End Select

        Select Case dice2
            Case 1
                Label2.Image = ImageList1.Images.Item(1)
                bigone1 = 1
            Case 2
                Label2.Image = ImageList1.Images.Item(2)
                bigone2 = 1
            Case 3
                Label2.Image = ImageList1.Images.Item(3)
                bigone3 = 1
            Case 4
                Label2.Image = ImageList1.Images.Item(4)
                bigone4 = 1
            Case 5
                Label2.Image = ImageList1.Images.Item(5)
                bigone5 = 1
            Case 6
                Label2.Image = ImageList1.Images.Item(6)
                bigone6 = 1
        End Select

        Select Case dice3
            Case 1
                bigone1 = 1
                Label3.Image = ImageList1.Images.Item(1)
            Case 2
                bigone2 = 1
                Label3.Image = ImageList1.Images.Item(2)
            Case 3
                bigone3 = 1
                Label3.Image = ImageList1.Images.Item(3)
            Case 4
                bigone4 = 1
                Label3.Image = ImageList1.Images.Item(4)
            Case 5
                bigone5 = 1
                Label3.Image = ImageList1.Images.Item(5)
            Case 6
                bigone6 = 1
                Label3.Image = ImageList1.Images.Item(6)
        End Select
        Select Case dice4
            Case 1
                bigone1 = 1
                Label4.Image = ImageList1.Images.Item(1)
            Case 2
                bigone2 = 1
                Label4.Image = ImageList1.Images.Item(2)
            Case 3
                bigone3 = 1
                Label4.Image = ImageList1.Images.Item(3)
            Case 4
                bigone4 = 1
                Label4.Image = ImageList1.Images.Item(4)
            Case 5
                bigone5 = 1
                Label4.Image = ImageList1.Images.Item(5)
            Case 6
                bigone6 = 1
                Label4.Image = ImageList1.Images.Item(6)
        End Select
        Select Case dice5
            Case 1
                bigone1 = 1
                Label5.Image = ImageList1.Images.Item(1)
            Case 2
                bigone2 = 1
                Label5.Image = ImageList1.Images.Item(2)
            Case 3
                bigone3 = 1
                Label5.Image = ImageList1.Images.Item(3)
            Case 4
                bigone4 = 1
                Label5.Image = ImageList1.Images.Item(4)
            Case 5
                bigone5 = 1
                Label5.Image = ImageList1.Images.Item(5)
            Case 6
                bigone6 = 1
                Label5.Image = ImageList1.Images.Item(6)
        End Select
        Select Case dice6
            Case 1
                bigone1 = 1
                Label6.Image = ImageList1.Images.Item(1)
            Case 2
                bigone2 = 1
                Label6.Image = ImageList1.Images.Item(2)
            Case 3
                bigone3 = 1
                Label6.Image = ImageList1.Images.Item(3)
            Case 4
                bigone4 = 1
                Label6.Image = ImageList1.Images.Item(4)
            Case 5
                bigone5 = 1
                Label6.Image = ImageList1.Images.Item(5)
            Case 6
                bigone6 = 1
                Label6.Image = ImageList1.Images.Item(6)
        End Select
        ' Scores the roll. A playerscore still at 0 afterwards is treated as a bust.
        zonk.calculateroll(dice1, dice2, dice3, dice4, dice5, dice6, playerscore, bottomscount, checkedbox)
        ' Straight test, as in every roll handler.
        If ((dice1 + dice2 + dice3 + dice4 + dice5 + dice6 = 21) And (dice1 * dice2 * dice3 * dice4 * dice5 * dice6 = 720)) And bigone5 = 1 Then
            bigone1 = 0
            bigone2 = 0
            bigone3 = 0
            bigone4 = 0
            bigone5 = 0
            bigone6 = 0
        End If
        'show score
        MessageBox.Show(CStr(playerscore))
        'make bottom option back to unchecked so it can be used again
        CheckBox1.Checked = False
        ' Bottoms applies to one roll only.
        checkedbox = 0
        ' A 0 score ends player 5's turn.
        If playerscore = 0 Then 'go next player
            totalpts = 0
            Button5.Enabled = False
            Button5.BackColor = System.Drawing.Color.Transparent
            ' Wraps the turn order from the last player back to the first.
            Button1.Enabled = True
            Button1.BackColor = System.Drawing.Color.Gray
            ' Restores player 5's banked total from Label19.
            player5score = CInt(Label19.Text)
            ' 5000 rule for player 5's button.
            If player1score >= 5000 Or player2score >= 5000 Or player3score >= 5000 Or player4score >= 5000 Or _
            player5score >= 5000 Then Button5.Visible = False
            'clear slots
            chkroll1 = 0
            chkroll2 = 0
            chkroll3 = 0
            chkroll4 = 0
            chkroll5 = 0
            chkroll6 = 0
            ' Dice return to their rolling positions with all flags cleared.
            Label1.Left = 80
            Label2.Left = 136
            Label3.Left = 192
            Label4.Left = 80
            Label5.Left = 136
            Label6.Left = 192
            Label15.Text = CStr(player1score)
            Label16.Text = CStr(player2score)
            Label17.Text = CStr(player3score)
            Label18.Text = CStr(player4score)
            Label19.Text = CStr(player5score)
            ' Winner check after player 5's turn.
            If Button1.Visible = False And Button2.Visible = False And _
            Button3.Visible = False And Button4.Visible = False And Button5.Visible = False Then
                If player1score >= player2score And player1score >= player3score And _
                player1score >= player4score And player1score >= player5score Then
                    MessageBox.Show("Player 1 Wins!", "Player 1 Wins!")
                End If
                If player2score >= player1score And player2score >= player3score And _
                player2score >= player4score And player2score >= player5score Then
                    MessageBox.Show("Player 2 Wins!", "Player 2 Wins!")
                End If
                If player3score >= player2score And player3score >= player1score And _
                player3score >= player4score And player3score >= player5score Then
                    MessageBox.Show("Player 3 Wins!", "Player 3 Wins!")
                End If
                If player4score >= player2score And player4score >= player3score And _
                player4score >= player1score And player4score >= player5score Then
                    MessageBox.Show("Player 4 Wins!", "Player 4 Wins!")
                End If
                If player5score >= player2score And player5score >= player3score And _
                player5score >= player4score And player5score >= player1score Then
                    MessageBox.Show("Player 5 Wins!", "Player 5 Wins!")
                End If


            End If
        Else
            ' Scoring roll: points are added to player5score.
            player5score = player5score + playerscore
            If Button1.Visible = False And Button2.Visible = False And _
            Button3.Visible = False And Button4.Visible = False And Button5.Visible = False Then
                If player1score >= player2score And player1score >= player3score And _
                player1score >= player4score And player1score >= player5score Then
                    MessageBox.Show("Player 1 Wins!", "Player 1 Wins!")
                End If
                If player2score >= player1score And player2score >= player3score And _
                player2score >= player4score And player2score >= player5score Then
                    MessageBox.Show("Player 2 Wins!", "Player 2 Wins!")
                End If
                If player3score >= player2score And player3score >= player1score And _
                player3score >= player4score And player3score >= player5score Then
                    MessageBox.Show("Player 3 Wins!", "Player 3 Wins!")
                End If
                If player4score >= player2score And player4score >= player3score And _
                player4score >= player1score And player4score >= player5score Then
                    MessageBox.Show("Player 4 Wins!", "Player 4 Wins!")
                End If
                If player5score >= player2score And player5score >= player3score And _
                player5score >= player4score And player5score >= player1score Then
                    MessageBox.Show("Player 5 Wins!", "Player 5 Wins!")
                End If


            End If
        End If
        ' Adds the roll to the turn total.
        totalpts = totalpts + playerscore
    End Sub

    ''' <summary>
    ''' On each Timer2 tick, x moves forward by a random step and wraps.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Int(Rnd() * 10) gives a whole number from 0 to 9, because Rnd returns a value of at
        ' least 0 and below 1. CInt turns the sum back into an Integer, as Option Strict requires.
        x = CInt(x + (Int(Rnd() * 10)))
        ' Keeps x between 0 and 99 after every tick. Example: x at 95 plus a step of 7 reaches 102
        ' and is set to 0, not wrapped to 2.
        If x >= 100 Then x = 0
    End Sub

    ''' <summary>
    ''' Toggles die 1 between the rolling area and the saved area, and sets chkroll1 so the next
    ''' roll knows whether to reroll it.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' Home positions are 80, 136 and 192, so adding 208 gives 288, 344 or 400, all past 256. A
        ' label is therefore always clearly on one side, and Left never lands on exactly 256.
        If Label1.Left < 256 Then
            Label1.Left += 208
            ' Keeps the moved die drawn above any control it now overlaps in the saved area.
            Label1.BringToFront()
            chkroll1 = 1
        Else
            Label1.Left -= 208
            chkroll1 = 0
        End If
        ' Once all six dice are saved, they all return to play with their flags cleared. The next
        ' roll then rerolls all six, which matches the rule shown at load that a player with every
        ' die saved must roll again.
        If Label1.Left > 256 And Label2.Left > 256 And _
        Label3.Left > 256 And Label4.Left > 256 And Label5.Left > 256 And Label6.Left > 256 Then
            chkroll1 = 0
            chkroll2 = 0
            chkroll3 = 0
            chkroll4 = 0
            chkroll5 = 0
            chkroll6 = 0
            Label1.Left = 80
            Label2.Left = 136
            Label3.Left = 192
            Label4.Left = 80
            Label5.Left = 136
            Label6.Left = 192
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as die 1, for Label2 and chkroll2, including the reset when all six dice are
    ''' saved.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        If Label2.Left < 256 Then
            Label2.Left += 208
            Label2.BringToFront()
            chkroll2 = 1
        Else
            Label2.Left -= 208
            chkroll2 = 0
        End If
        ' All six saved: every die goes back to play.
        If Label1.Left > 256 And Label2.Left > 256 And _
        Label3.Left > 256 And Label4.Left > 256 And Label5.Left > 256 And Label6.Left > 256 Then
            chkroll1 = 0
            chkroll2 = 0
            chkroll3 = 0
            chkroll4 = 0
            chkroll5 = 0
            chkroll6 = 0
            Label1.Left = 80
            Label2.Left = 136
            Label3.Left = 192
            Label4.Left = 80
            Label5.Left = 136
            Label6.Left = 192
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for Label3 and chkroll3.
    ''' </summary>
    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        If Label3.Left < 256 Then
            Label3.Left += 208
            Label3.BringToFront()
            chkroll3 = 1
        Else
            Label3.Left -= 208
            chkroll3 = 0
        End If
        ' All six saved: every die goes back to play.
        If Label1.Left > 256 And Label2.Left > 256 And _
        Label3.Left > 256 And Label4.Left > 256 And Label5.Left > 256 And Label6.Left > 256 Then
            chkroll1 = 0
            chkroll2 = 0
            chkroll3 = 0
            chkroll4 = 0
            chkroll5 = 0
            chkroll6 = 0
            Label1.Left = 80
            Label2.Left = 136
            Label3.Left = 192
            Label4.Left = 80
            Label5.Left = 136
            Label6.Left = 192
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for Label4 and chkroll4.
    ''' </summary>
    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        If Label4.Left < 256 Then
            Label4.Left += 208
            Label4.BringToFront()
            chkroll4 = 1
        Else
            Label4.Left -= 208
            chkroll4 = 0
        End If
        ' All six saved: every die goes back to play.
        If Label1.Left > 256 And Label2.Left > 256 And _
        Label3.Left > 256 And Label4.Left > 256 And Label5.Left > 256 And Label6.Left > 256 Then
            chkroll1 = 0
            chkroll2 = 0
            chkroll3 = 0
            chkroll4 = 0
            chkroll5 = 0
            chkroll6 = 0
            Label1.Left = 80
            Label2.Left = 136
            Label3.Left = 192
            Label4.Left = 80
            Label5.Left = 136
            Label6.Left = 192
        End If
    End Sub


    ''' <summary>
    ''' Same toggle for Label5 and chkroll5.
    ''' </summary>
    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        If Label5.Left < 256 Then
            Label5.Left += 208
            Label5.BringToFront()
            chkroll5 = 1
        Else
            Label5.Left -= 208
            chkroll5 = 0
        End If
        ' All six saved: every die goes back to play.
        If Label1.Left > 256 And Label2.Left > 256 And _
        Label3.Left > 256 And Label4.Left > 256 And Label5.Left > 256 And Label6.Left > 256 Then
            chkroll1 = 0
            chkroll2 = 0
            chkroll3 = 0
            chkroll4 = 0
            chkroll5 = 0
            chkroll6 = 0
            Label1.Left = 80
            Label2.Left = 136
            Label3.Left = 192
            Label4.Left = 80
            Label5.Left = 136
            Label6.Left = 192
        End If
    End Sub
    ''' <summary>
    ''' Same toggle for Label6 and chkroll6.
    ''' </summary>
    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
        If Label6.Left < 256 Then
            Label6.Left += 208
            Label6.BringToFront()
            chkroll6 = 1
        Else
            Label6.Left -= 208
            chkroll6 = 0
        End If
        ' All six saved: every die goes back to play.
        If Label1.Left > 256 And Label2.Left > 256 And _
        Label3.Left > 256 And Label4.Left > 256 And Label5.Left > 256 And Label6.Left > 256 Then
            chkroll1 = 0
            chkroll2 = 0
            chkroll3 = 0
            chkroll4 = 0
            chkroll5 = 0
            chkroll6 = 0
            Label1.Left = 80
            Label2.Left = 136
            Label3.Left = 192
            Label4.Left = 80
            Label5.Left = 136
            Label6.Left = 192
        End If
    End Sub
    ''' <summary>
    ''' Banks the current totals and passes the turn to the next player without a roll. It clears
    ''' the turn state and the dice, writes every running total into Label15 to Label19, then moves
    ''' the Enabled button one step on.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' A new local on each click, starting at 0. It becomes 1 only when the turn wraps from
        ' Button5 to Button1, and it tells the last step not to move the turn on again.
        Dim players As Integer
        totalpts = 0
        playerscore = 0
        chkroll1 = 0
        chkroll2 = 0
        chkroll3 = 0
        chkroll4 = 0
        chkroll5 = 0
        chkroll6 = 0
        Label1.Left = 80
        Label2.Left = 136
        Label3.Left = 192
        Label4.Left = 80
        Label5.Left = 136
        Label6.Left = 192
        ' Writing the labels here banks the current player's running total, so a later bust
        ' reloads it from the label instead of losing it. Example: Label15 shows 1000 and
        ' player1score is 1600, so Label15 becomes 1600.
        Label15.Text = CStr(player1score)
        Label16.Text = CStr(player2score)
        Label17.Text = CStr(player3score)
        Label18.Text = CStr(player4score)
        Label19.Text = CStr(player5score)

        ' The checks run from Button5 down to Button2 on purpose. Each step enables the next
        ' higher button, and that button's check has already run, so the turn moves exactly one
        ' step. Checking upward would let Button3's check fire straight after Button2's step and
        ' keep cascading.
        If Button5.Enabled Then
            ' Marks the wrap from the last player to the first, so the Button1 step below is
            ' skipped and does not pass the turn straight on to Button2.
            players = 0
            players = players + 1
            Button1.Enabled = True
            Button1.BackColor = System.Drawing.Color.Gray
            Button5.Enabled = False
            Button5.BackColor = System.Drawing.Color.Transparent
            ' 5000 rule, as after a bust. Banking a total of 5000 or more hides the banking
            ' player's own button at once.
            If player1score >= 5000 Or player2score >= 5000 Or player3score >= 5000 Or player4score >= 5000 Or _
            player5score >= 5000 Then Button5.Visible = False
        End If
        ' Player 4 hands to player 5. Button5's check above has already run, so the turn moves
        ' only one step.
        If Button4.Enabled Then
            Button5.Enabled = True
            Button5.BackColor = System.Drawing.Color.Gray
            Button4.Enabled = False
            Button4.BackColor = System.Drawing.Color.Transparent
            If player1score >= 5000 Or player2score >= 5000 Or player3score >= 5000 Or player4score >= 5000 Or _
            player5score >= 5000 Then Button4.Visible = False
        End If
        ' Player 3 hands to player 4.
        If Button3.Enabled Then
            Button4.Enabled = True
            Button4.BackColor = System.Drawing.Color.Gray
            Button3.Enabled = False
            Button3.BackColor = System.Drawing.Color.Transparent
            If player1score >= 5000 Or player2score >= 5000 Or player3score >= 5000 Or player4score >= 5000 Or _
            player5score >= 5000 Then Button3.Visible = False
        End If
        ' Player 2 hands to player 3.
        If Button2.Enabled Then
            Button3.Enabled = True
            Button3.BackColor = System.Drawing.Color.Gray
            Button2.Enabled = False
            Button2.BackColor = System.Drawing.Color.Transparent
            If player1score >= 5000 Or player2score >= 5000 Or player3score >= 5000 Or player4score >= 5000 Or _
            player5score >= 5000 Then Button2.Visible = False
        End If
        ' After a wrap to Button1, only the end-of-game test runs, and Button1 stays enabled for
        ' player 1.
        If players = 1 Then

            players = players + 1
            If Button1.Visible = False And Button2.Visible = False And _
            Button3.Visible = False And Button4.Visible = False And Button5.Visible = False Then
                If player1score >= player2score And player1score >= player3score And _
                player1score >= player4score And player1score >= player5score Then
                    MessageBox.Show("Player 1 Wins!", "Player 1 Wins!")
                End If
                If player2score >= player1score And player2score >= player3score And _
                player2score >= player4score And player2score >= player5score Then
                    MessageBox.Show("Player 2 Wins!", "Player 2 Wins!")
                End If
                If player3score >= player2score And player3score >= player1score And _
                player3score >= player4score And player3score >= player5score Then
                    MessageBox.Show("Player 3 Wins!", "Player 3 Wins!")
                End If
                If player4score >= player2score And player4score >= player3score And _
                player4score >= player1score And player4score >= player5score Then
                    MessageBox.Show("Player 4 Wins!", "Player 4 Wins!")
                End If
                If player5score >= player2score And player5score >= player3score And _
                player5score >= player4score And player5score >= player1score Then
                    MessageBox.Show("Player 5 Wins!", "Player 5 Wins!")
                End If
            End If
        Else
            ' Player 1 hands to player 2. It is handled last, and only when no wrap happened, so a
            ' Button1 that was just enabled by the Button5 step stays active. Turn order follows
            ' Enabled alone, so Button7 also moves past a player whose button is hidden but still
            ' enabled.
            If Button1.Enabled Then

                Button1.Enabled = False
                Button1.BackColor = System.Drawing.Color.Transparent
                Button2.Enabled = True
                Button2.BackColor = System.Drawing.Color.Gray
                If player1score >= 5000 Or player2score >= 5000 Or player3score >= 5000 Or player4score >= 5000 Or _
            player5score >= 5000 Then Button1.Visible = False
            End If
            ' Same winner test and tie rule as in the roll handlers.
            If Button1.Visible = False And Button2.Visible = False And _
            Button3.Visible = False And Button4.Visible = False And Button5.Visible = False Then
                If player1score >= player2score And player1score >= player3score And _
                player1score >= player4score And player1score >= player5score Then
                    MessageBox.Show("Player 1 Wins!", "Player 1 Wins!")
                End If
                If player2score >= player1score And player2score >= player3score And _
                player2score >= player4score And player2score >= player5score Then
                    MessageBox.Show("Player 2 Wins!", "Player 2 Wins!")
                End If
                If player3score >= player2score And player3score >= player1score And _
                player3score >= player4score And player3score >= player5score Then
                    MessageBox.Show("Player 3 Wins!", "Player 3 Wins!")
                End If
                If player4score >= player2score And player4score >= player3score And _
                player4score >= player1score And player4score >= player5score Then
                    MessageBox.Show("Player 4 Wins!", "Player 4 Wins!")
                End If
                If player5score >= player2score And player5score >= player3score And _
                player5score >= player4score And player5score >= player1score Then
                    MessageBox.Show("Player 5 Wins!", "Player 5 Wins!")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every change to the bottoms check box, made by the user or by code, goes through
    ''' calculatebottoms.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        calculatebottoms()


    End Sub
    ''' <summary>
    ''' Decides whether the bottoms option may be used. It counts the dice still in the rolling area
    ''' and accepts the option only for two or fewer. It stores the count in bottomscount and the
    ''' result in checkedbox for the next call to zonk.calculateroll.
    ''' </summary>
    Sub calculatebottoms()
        ' Starts at 0 on every call, so an unchecked or rejected box always leaves bottomscount at
        ' 0.
        bottomscount = 0
        If CheckBox1.Checked Then
            ' A label left of 256 is a die still in play. Saved dice sit at 288 or beyond and are
            ' not counted.
            If Label1.Left < 256 Then bottomscount = bottomscount + 1
            If Label2.Left < 256 Then bottomscount = bottomscount + 1
            If Label3.Left < 256 Then bottomscount = bottomscount + 1
            If Label4.Left < 256 Then bottomscount = bottomscount + 1
            If Label5.Left < 256 Then bottomscount = bottomscount + 1
            If Label6.Left < 256 Then bottomscount = bottomscount + 1
            ' Example: with four dice saved, two remain, so the option is accepted with
            ' bottomscount 2 and checkedbox 1. With three left it is refused. The count is taken
            ' only when the box changes, so saving dice afterwards does not update it.
            If bottomscount > 2 Then
                ' Unchecking raises CheckedChanged again, and the nested call leaves bottomscount
                ' and checkedbox at 0 before this call goes on. The result is the same as the
                ' unchecked branch.
                CheckBox1.Checked = False
                checkedbox = 0
            Else

                checkedbox = 1
            End If
        Else
            checkedbox = 0
        End If
    End Sub

    ''' <summary>
    ''' Shows the rules, then sets up the first turn. Button1 is shown gray as the active button,
    ''' and Buttons 2 to 5 are disabled, so play starts with player 1 and follows the order the roll
    ''' handlers and Button7 enforce.
    ''' </summary>
    Private Sub form21_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Rules text shown once when the form loads.
        MessageBox.Show("To get on the board you must have at least 500 pts before you stop, otherwise you must have" & vbCrLf & "at least 350 pts to stop. To win you must have over 5000 pts, then everyone has one more chance to beat you, if they can't then you win! You may only choose bottoms when you have two or less dice. You must save the dice that count as pts, you get pts from 3 of a kind or a 1 or a 5. You save dice by simply clicking once on the dice and click on it again to unsave it. If all your dice are saved then you must continue rolling at least once before quitting.", "ZONK RULES")
        Button1.BackColor = System.Drawing.Color.Gray
        ' Only one player button should be enabled at a time, because the roll handlers and
        ' Button7 pass the turn by disabling the current button and enabling the next.
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = False
        Button5.Enabled = False

    End Sub

    ''' <summary>
    ''' Shows the points gathered in the current turn. The value is 0 right after a bust or after
    ''' Button7 passes the turn.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        MessageBox.Show(CStr(totalpts))
    End Sub


End Class
