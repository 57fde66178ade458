Imports SHOOT_OBJECT

Public Class ShootObjectTests
    <Fact>
    Public Sub TheLevelAskedAtLoadSetsHowFarTheKeysMoveTheTargetsApart()
        ' The level is asked for in an input box at load, and the reply "7" sets the step. "a"
        ' moves Label1 up and Label2 down by 7, and "s" undoes it. "z" moves the labels apart
        ' sideways by 7, and "x" undoes that.
        Play.Run(Of form20)(
            Sub(game)
                Dim start1 = game.Label1.Location, start2 = game.Label2.Location
                Play.KeyPress(game, "a"c)
                Assert.Equal(New Point(start1.X, start1.Y - 7), game.Label1.Location)
                Assert.Equal(New Point(start2.X, start2.Y + 7), game.Label2.Location)
                Play.KeyPress(game, "s"c)
                Play.KeyPress(game, "z"c)
                Assert.Equal(New Point(start1.X - 7, start1.Y), game.Label1.Location)
                Assert.Equal(New Point(start2.X + 7, start2.Y), game.Label2.Location)
                Play.KeyPress(game, "x"c)
                Assert.Equal(start1, game.Label1.Location)
                Assert.Equal(start2, game.Label2.Location)
                Assert.Empty(Play.Messages)
            End Sub, "7")
    End Sub

    <Fact>
    Public Sub AnEmptyOrWrongLevelLeavesTheTargetsStill()
        ' The empty reply at load and "abc" at Button1 both leave no usable step, so the keys move
        ' nothing.
        Play.Run(Of form20)(
            Sub(game)
                Dim start1 = game.Label1.Location
                Play.KeyPress(game, "a"c)
                Assert.Equal(start1, game.Label1.Location)
                game.Button1.PerformClick()
                Play.KeyPress(game, "z"c)
                Assert.Equal(start1, game.Label1.Location)
            End Sub, "", "abc")
    End Sub

    <Fact>
    Public Sub ATargetPushedPastTheEdgeLetsTheRunningPlayerWin()
        ' Button1 asks the level again, and the reply "60" sets the step. The presses go on until
        ' a message appears. Label1's Top then lies between −91 and −32, because the last step of
        ' 60 crossed −32 from above.
        Play.Run(Of form20)(
            Sub(game)
                game.Button1.PerformClick()
                Assert.False(game.Button1.Visible)
                Do While Play.Messages.Count = 0
                    Play.KeyPress(game, "a"c)
                Loop
                Assert.InRange(game.Label1.Top, -32 - 59, -32)
                Assert.Equal({"Running player wins!"}, Play.Messages)
                Assert.True(game.Button1.Visible)
            End Sub, "1", "60")
    End Sub

    <Fact>
    Public Sub ClickingATargetTurnsItBlack()
        Play.Run(Of form20)(
            Sub(game)
                ' Each target turns black only when it is itself clicked. The other target keeps
                ' its red colour.
                game.Button1.PerformClick()
                Play.Click(game.Label2)
                Assert.Equal(Color.Black, game.Label2.BackColor)
                Assert.Equal(Color.Red, game.Label1.BackColor)
                Play.Click(game.Label1)
                Assert.Equal(Color.Black, game.Label1.BackColor)
            End Sub, "1", "1")
    End Sub

    <Fact>
    Public Sub WithBothTargetsHitTheNextKeyLetsTheShootingPlayerWin()
        Play.Run(Of form20)(
            Sub(game)
                ' With one target black the game goes on. Once both are black, the next key ends
                ' the game before moving anything, so Label1 stays where it was.
                game.Button1.PerformClick()
                Play.Click(game.Label1)
                Play.KeyPress(game, "a"c)
                Assert.Empty(Play.Messages)
                Play.Click(game.Label2)
                Dim hit = game.Label1.Location
                Play.KeyPress(game, "a"c)
                Assert.Equal({"Shooting player won!"}, Play.Messages)
                Assert.Equal(hit, game.Label1.Location)
                Assert.True(game.Button1.Visible)
            End Sub, "1", "5")
    End Sub

    <Fact>
    Public Sub TheFifteenthMissLetsTheRunningPlayerWinOnce()
        Play.Run(Of form20)(
            Sub(game)
                ' Clicking the form misses. Fourteen misses change nothing, the fifteenth gives
                ' the running player the win, and a later click adds no second message.
                game.Button1.PerformClick()
                For shot = 1 To 14
                    Play.Click(game)
                Next
                Assert.Empty(Play.Messages)
                Assert.False(game.Button1.Visible)
                Play.Click(game)
                Assert.Equal({"Running player wins!"}, Play.Messages)
                Assert.True(game.Button1.Visible)
                Play.Click(game)
                Assert.Single(Play.Messages)
            End Sub, "1", "1")
    End Sub

    <Fact>
    Public Sub StartAgainResetsShotsColoursAndPlacesAndAsksTheLevelAgain()
        Play.Run(Of form20)(
            Sub(game)
                Dim start1 = game.Label1.Location, start2 = game.Label2.Location
                game.Button1.PerformClick()
                Play.KeyPress(game, "a"c)
                Play.KeyPress(game, "z"c)
                Play.Click(game.Label1)
                For shot = 1 To 15
                    Play.Click(game)
                Next
                ' Queued for the input box that Button1 raises, so the new step is 3.
                Play.Reply("3")
                game.Left += 300
                game.Button1.PerformClick()
                ' Drops the earlier win message, so the fourteen misses below show that the shot
                ' count was reset.
                Play.Messages.Clear()
                Assert.Equal(Color.Red, game.Label1.BackColor)
                Assert.Equal(Color.Blue, game.Label2.BackColor)
                Assert.Equal(start1, game.Label1.Location)
                Assert.Equal(start2, game.Label2.Location)
                For shot = 1 To 14
                    Play.Click(game)
                Next
                Assert.Empty(Play.Messages)
                Play.KeyPress(game, "z"c)
                ' Label1 moves 3 to the left, which proves the new level is in use.
                Assert.Equal(start1.X - 3, game.Label1.Left)
            End Sub, "1", "8")
    End Sub
End Class
