Imports MOVING_TARGET

Public Class MovingTargetTests
    ''' <summary>
    ''' Label7 to Label18 are the twelve targets in order. Take(4), Take(11) and Label18 as the last
    ''' hit all depend on this order.
    ''' </summary>
    Private Shared Function Targets(game As Form1) As Label()
        Return {game.Label7, game.Label8, game.Label9, game.Label10, game.Label11, game.Label12,
                game.Label13, game.Label14, game.Label15, game.Label16, game.Label17, game.Label18}
    End Function

    ''' <summary>
    ''' Play.Tick raises OnTick directly, so exactly count ticks happen, even on a stopped timer,
    ''' and no other timer moves.
    ''' </summary>
    Private Shared Sub Ticks(timer As Windows.Forms.Timer, count As Integer)
        For n = 1 To count
            Play.Tick(timer)
        Next
    End Sub

    ''' <summary>
    ''' Pressing the mouse on the form itself, not on a target, counts as one miss.
    ''' </summary>
    Private Shared Sub Misses(game As Form1, count As Integer)
        For shot = 1 To count
            Play.MouseDown(game)
        Next
    End Sub

    Private Shared Sub AssertRoundOver(game As Form1)
        Assert.False(game.Timer1.Enabled)
        Assert.False(game.Timer2.Enabled)
        Assert.True(game.Button2.Visible)
    End Sub

    <Fact>
    Public Sub StartingARoundRunsTheClockAndTheTargets()
        Play.Run(Of Form1)(
            Sub(game)
                game.Button1.PerformClick()
                Assert.False(game.Button1.Visible)
                Assert.False(game.RadioButton1.Visible)
                Assert.False(game.RadioButton2.Visible)
                ' Until pumps real messages, so both timers run on their own here. Label23
                ' reaching "19" shows the clock counting down from 20.
                Assert.True(Play.Until(Function() game.Label7.Left <> 80))
                Assert.True(Play.Until(Function() game.Label23.Text = "19"))
            End Sub)
    End Sub

    <Fact>
    Public Sub TargetsMoveLeftByTheirSpeedAndWrapFrom32To328()
        Play.Run(Of Form1)(
            Sub(game)
                game.Button1.PerformClick()
                Play.Tick(game.Timer1)
                ' One Timer1 tick from starts 80, 144, 208 and 272 at speeds 1, 4, 1 and 2 gives
                ' 79, 140, 207 and 270.
                Assert.Equal({79, 140, 207, 270}, Targets(game).Take(4).Select(Function(target) target.Left))
                ' Forty-eight ticks in all. Label7 falls 80 to 32 and wraps to 328 on that tick.
                ' Label8 reaches 32 after 28 ticks, wraps to 328, and then drops 4 a tick for 20
                ' more ticks, ending at 248.
                Ticks(game.Timer1, 47)
                Assert.Equal(328, game.Label7.Left)
                Assert.Equal(328 - 4 * 20, game.Label8.Left)
            End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingHardDoublesTheSpeed()
        Play.Run(Of Form1)(
            Sub(game)
                Assert.True(game.RadioButton1.Checked)
                Play.Click(game.RadioButton2)
                game.Button1.PerformClick()
                Play.Tick(game.Timer1)
                ' Hard doubles each speed to 2, 8, 2 and 4, so one tick from 80, 144, 208 and 272
                ' gives these lefts.
                Assert.Equal({78, 136, 206, 268}, Targets(game).Take(4).Select(Function(target) target.Left))
            End Sub)
    End Sub

    <Fact>
    Public Sub AHitScoresTheTargetsValueAndTakesItAway()
        Play.Run(Of Form1)(
            Sub(game)
                Dim top = game.Label7.Top
                ' Before Button1 starts the round, a hit neither moves the target nor scores.
                Play.MouseDown(game.Label7)
                Assert.Equal(top, game.Label7.Top)
                Assert.Equal("0", game.Label20.Text)
                game.Button1.PerformClick()
                Play.MouseDown(game.Label7)
                ' A hit lifts the target 500 up out of play. Label7 is worth 10, Label10 is worth
                ' 25 (10 to 35) and Label8 is worth 50 (35 to 85). Each hit takes one of the 25
                ' shots.
                Assert.Equal(top - 500, game.Label7.Top)
                Assert.Equal("10", game.Label20.Text)
                Play.MouseDown(game.Label10)
                Assert.Equal("35", game.Label20.Text)
                Play.MouseDown(game.Label8)
                Assert.Equal("85", game.Label20.Text)
                Assert.Equal("22", game.Label21.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub AMissCostsFivePointsAndAShotOnlyWhileTheRoundRuns()
        Play.Run(Of Form1)(
            Sub(game)
                ' A miss before the start leaves score 0 and 25 shots. Once the round runs, each
                ' miss costs 5 points and one shot.
                Misses(game, 1)
                Assert.Equal("0", game.Label20.Text)
                Assert.Equal("25", game.Label21.Text)
                game.Button1.PerformClick()
                Misses(game, 2)
                Assert.Equal("-10", game.Label20.Text)
                Assert.Equal("23", game.Label21.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub HittingAllTwelveEndsTheRoundWithTheTimeBonus()
        Play.Run(Of Form1)(
            Sub(game)
                game.Button1.PerformClick()
                ' Four clock ticks leave 16 seconds. The first eleven targets sum to 275, and the
                ' round goes on until the twelfth.
                Ticks(game.Timer2, 4)
                Assert.Equal("16", game.Label23.Text)
                For Each target In Targets(game).Take(11)
                    Play.MouseDown(target)
                Next
                Assert.Equal("275", game.Label20.Text)
                Assert.True(game.Timer1.Enabled)
                Play.MouseDown(game.Label18)
                ' Label18 adds 10, and the time bonus of 5 per remaining second adds 16 × 5 = 80,
                ' so 275 + 90 = 365.
                Assert.Equal("365", game.Label20.Text)
                Assert.Equal({"365 points is a great score!"}, Play.Messages)
                AssertRoundOver(game)
            End Sub)
    End Sub

    <Fact>
    Public Sub BelowTwoHundredEightyFiveThereIsNoGreatScore()
        Play.Run(Of Form1)(
            Sub(game)
                game.Button1.PerformClick()
                Ticks(game.Timer2, 19)
                Misses(game, 2)
                For Each target In Targets(game)
                    Play.MouseDown(target)
                Next
                ' With 1 second left: 285 for all twelve targets, minus 10 for two misses, plus a
                ' 5-point bonus, gives 280. This draws no message, while 320 and 365 each draw
                ' one.
                Assert.Equal("280", game.Label20.Text)
                Assert.Empty(Play.Messages)
                AssertRoundOver(game)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheClockEndsTheRoundAtTwentyWithoutABonus()
        Play.Run(Of Form1)(
            Sub(game)
                game.Button1.PerformClick()
                Play.MouseDown(game.Label7)
                ' Nineteen ticks leave 1 second and the round running. The twentieth reaches 0 and
                ' ends the round, and the 10 scored get no bonus.
                Ticks(game.Timer2, 19)
                Assert.True(game.Timer1.Enabled)
                Play.Tick(game.Timer2)
                Assert.Equal("0", game.Label23.Text)
                Assert.Equal("10", game.Label20.Text)
                AssertRoundOver(game)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheTwentyFifthShotEndsTheRound()
        Play.Run(Of Form1)(
            Sub(game)
                game.Button1.PerformClick()
                ' Twenty-four misses leave one shot. The twenty-fifth miss empties the shots and
                ' ends the round at −125. A miss after that leaves the score unchanged.
                Misses(game, 24)
                Assert.True(game.Timer1.Enabled)
                Misses(game, 1)
                Assert.Equal("0", game.Label21.Text)
                AssertRoundOver(game)
                Misses(game, 1)
                Assert.Equal("-125", game.Label20.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ATwentyFifthShotThatClearsTheBoardStillEarnsTheBonus()
        Play.Run(Of Form1)(
            Sub(game)
                game.Button1.PerformClick()
                ' Thirteen misses cost 65 and leave twelve shots, so the last target uses the last
                ' shot. The full 20 seconds then add 100: 285 − 65 + 100 = 320.
                Misses(game, 13)
                For Each target In Targets(game)
                    Play.MouseDown(target)
                Next
                Assert.Equal((285 - 65 + 100).ToString(), game.Label20.Text)
                Assert.Single(Play.Messages)
                AssertRoundOver(game)
            End Sub)
    End Sub

    <Fact>
    Public Sub ResetPutsTheTargetsAndCountsBackAndRestoresOnlyHitTargets()
        Play.Run(Of Form1)(
            Sub(game)
                ' Recorded before any tick or hit, so the reset must bring back both the moved
                ' lefts and the tops of the two lifted targets.
                Dim lefts = Targets(game).Select(Function(target) target.Left).ToList()
                Dim tops = Targets(game).Select(Function(target) target.Top).ToList()
                game.Button1.PerformClick()
                Ticks(game.Timer1, 5)
                Play.MouseDown(game.Label7)
                Play.MouseDown(game.Label8)
                Misses(game, 1)
                Ticks(game.Timer2, 20)
                game.Button2.PerformClick()
                Assert.Equal(lefts, Targets(game).Select(Function(target) target.Left))
                Assert.Equal(tops, Targets(game).Select(Function(target) target.Top))
                Assert.Equal({"0", "25", "20"}, {game.Label20.Text, game.Label21.Text, game.Label23.Text})
                Assert.True(game.Button1.Visible)
                Assert.False(game.Button2.Visible)
                Assert.True(game.RadioButton1.Visible)
                Assert.True(game.RadioButton2.Visible)
                game.Button1.PerformClick()
                ' After the reset the clock counts down from 20 again, so one tick shows 19.
                Play.Tick(game.Timer2)
                Assert.Equal("19", game.Label23.Text)
            End Sub)
    End Sub
End Class
