Imports Assignment_2_Classes

Public Class ZonkTests
    ''' <summary>
    ''' Seeds Visual Basic's random numbers so that the dice rolled next show these faces in turn.
    ''' </summary>
    Private Shared Sub Seed(ParamArray faces() As Integer)
        Dim face, seed As Integer
        Do
            seed += 1
            Rnd(-seed)
        Loop Until faces.All(Function(wanted)
                                 ' face is filled through its ByRef argument.
                                 zonk.roll1(face)
                                 Return face = wanted
                             End Function)
        Rnd(-seed)
    End Sub

    Private Shared Sub Roll(player As Button, ParamArray faces() As Integer)
        Seed(faces)
        player.PerformClick()
    End Sub

    Private Shared Function Dice(game As form21) As Label()
        Return {game.Label1, game.Label2, game.Label3, game.Label4, game.Label5, game.Label6}
    End Function

    Private Shared Function Players(game As form21) As Button()
        Return {game.Button1, game.Button2, game.Button3, game.Button4, game.Button5}
    End Function

    ''' <summary>
    ''' Exactly one player button is enabled, and it is gray. Its 1-based position is the active
    ''' player.
    ''' </summary>
    Private Shared Function Active(game As form21) As Integer
        Dim enabled = Players(game).Where(Function(player) player.Enabled).ToList()
        Assert.Single(enabled)
        Assert.Equal(Color.Gray, enabled(0).BackColor)
        Return Array.IndexOf(Players(game), enabled(0)) + 1
    End Function

    ''' <summary>
    ''' Button6 shows the turn points in a message box. Play closes the box and keeps its text as
    ''' the last message.
    ''' </summary>
    Private Shared Function TurnPoints(game As form21) As String
        game.Button6.PerformClick()
        Return Play.Messages.Last()
    End Function

    <Fact>
    Public Sub TheRulesShowAtLoadAndPlayerOneBegins()
        Play.Run(Of form21)(
            Sub(game)
                ' Only one message at load, and it is the rules.
                Assert.StartsWith("To get on the board you must have at least 500 pts", Play.Messages.Single())
                Assert.Equal(1, Active(game))
                Assert.All(Players(game), Sub(player) Assert.True(player.Visible))
            End Sub)
    End Sub

    <Fact>
    Public Sub EveryDieShowsEachFaceAboutOneTimeInSix()
        Dim face As Integer
        ' Indices 0 to 6. Index 0 must stay empty, so every face is between 1 and 6. Each of the
        ' 6000 rolls is expected to give each face about 1000 times, within 150. Rnd(−1) makes the
        ' run repeatable.
        Dim counts(6) As Integer
        Rnd(-1)
        For turn = 1 To 1000
            zonk.roll1(face) : counts(face) += 1
            zonk.roll2(face) : counts(face) += 1
            zonk.roll3(face) : counts(face) += 1
            zonk.roll4(face) : counts(face) += 1
            zonk.roll5(face) : counts(face) += 1
            zonk.roll6(face) : counts(face) += 1
        Next
        Assert.Equal(0, counts(0))
        Assert.All(counts.Skip(1), Sub(count) Assert.InRange(count, 850, 1150))
    End Sub

    <Fact>
    Public Sub ARollShowsTheDiceAndScoresThemAndTheTurnGoesOn()
        Play.Run(Of form21)(
            Sub(game)
                ' Three ones score 300, shown as the roll's message. Nothing is banked, so Label15
                ' stays "0".
                Roll(game.Button1, 1, 1, 1, 2, 3, 4)
                Assert.Equal("300", Play.Messages.Last())
                Assert.All(Dice(game), Sub(die) Assert.NotNull(die.Image))
                Assert.Equal(1, Active(game))
                Assert.Equal("0", game.Label15.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub TurnPointsAddUpTheRollsOfTheTurn()
        Play.Run(Of form21)(
            Sub(game)
                Roll(game.Button1, 1, 1, 1, 2, 3, 4)
                ' One and five add 150, so the turn holds 300 + 150 = 450. Button7 banks it and
                ' starts the next turn at 0.
                Roll(game.Button1, 1, 5, 2, 3, 4, 4)
                Assert.Equal("450", TurnPoints(game))
                game.Button7.PerformClick()
                Assert.Equal("0", TurnPoints(game))
            End Sub)
    End Sub

    <Fact>
    Public Sub ARollWorthNothingFallsBackToTheBankedScoreAndPassesTheTurn()
        Play.Run(Of form21)(
            Sub(game)
                Roll(game.Button1, 1, 1, 1, 2, 3, 4)
                ' Player 1 banks 300, and five stops bring the turn round to player 1 again.
                For turn = 1 To 5
                    game.Button7.PerformClick()
                Next
                Roll(game.Button1, 1, 1, 1, 2, 3, 4)
                Play.Click(game.Label1)
                ' Label1 is saved, so only five dice roll. With no ones, fives or three of a kind,
                ' the roll scores 0. The turn passes to player 2, Label1 returns to 80, and the
                ' banked 300 stays untouched.
                Roll(game.Button1, 2, 3, 4, 6, 3)
                Assert.Equal("0", Play.Messages.Last())
                Assert.Equal(2, Active(game))
                Assert.Equal(Color.Transparent, game.Button1.BackColor)
                Assert.Equal(80, game.Label1.Left)
                Assert.Equal("0", TurnPoints(game))
                Assert.Equal("300", game.Label15.Text)
                game.Button7.PerformClick()
                Assert.Equal("300", game.Label15.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClickingADieSavesItFromTheNextRollAndClickingAgainPutsItBack()
        Play.Run(Of form21)(
            Sub(game)
                Roll(game.Button1, 1, 1, 1, 2, 3, 4)
                Play.Click(game.Label2)
                ' A saved die moves 208 to the right, and clicking it again puts it back at 136.
                Assert.Equal(136 + 208, game.Label2.Left)
                Play.Click(game.Label2)
                Assert.Equal(136, game.Label2.Left)
                Play.Click(game.Label1)
                Dim saved = game.Label1.Image, rolled = game.Label2.Image
                ' Five faces because Label1 is saved. Its image is kept, and 1 and 1 score 200.
                Roll(game.Button1, 1, 1, 2, 3, 4)
                Assert.Equal("200", Play.Messages.Last())
                Assert.Same(saved, game.Label1.Image)
                Assert.NotSame(rolled, game.Label2.Image)
            End Sub)
    End Sub

    <Fact>
    Public Sub WithAllSixSavedTheDiceReturnToTheBoard()
        Play.Run(Of form21)(
            Sub(game)
                Roll(game.Button1, 1, 1, 1, 1, 1, 1)
                For Each die In Dice(game).Take(5)
                    Play.Click(die)
                    Assert.True(die.Left > 256)
                Next
                Play.Click(game.Label6)
                ' Saving the sixth die puts all six back on the board in two rows at 80, 136 and
                ' 192, ready for a full roll of six.
                Assert.Equal({80, 136, 192, 80, 136, 192}, Dice(game).Select(Function(die) die.Left))
                Roll(game.Button1, 1, 1, 1, 1, 1, 1)
                Assert.Equal("800", Play.Messages.Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub BottomsIsTakenOnlyWithTwoOrFewerDiceOnTheBoard()
        Play.Run(Of form21)(
            Sub(game)
                ' The box is refused with six dice on the board and again with three. With four
                ' dice saved, two remain, and the box is accepted.
                Play.Click(game.CheckBox1)
                Assert.False(game.CheckBox1.Checked)
                For Each die In Dice(game).Take(3)
                    Play.Click(die)
                Next
                Play.Click(game.CheckBox1)
                Assert.False(game.CheckBox1.Checked)
                Play.Click(game.Label4)
                Play.Click(game.CheckBox1)
                Assert.True(game.CheckBox1.Checked)
                ' Two dice show 2 and 6, which score 150 under bottoms, and the box is cleared
                ' after the roll.
                Roll(game.Button1, 2, 6)
                Assert.Equal("150", Play.Messages.Last())
                Assert.False(game.CheckBox1.Checked)
            End Sub)
    End Sub

    <Fact>
    Public Sub StopBanksTheTurnAndPassesItFromPlayerToPlayerAndBackToOne()
        Play.Run(Of form21)(
            Sub(game)
                Roll(game.Button1, 1, 1, 1, 2, 3, 4)
                Dim turns As New List(Of Integer)
                For turn = 1 To 5
                    game.Button7.PerformClick()
                    turns.Add(Active(game))
                Next
                Assert.Equal({2, 3, 4, 5, 1}, turns)
                ' Only player 1 banked anything. After the fifth stop player 1 is active again,
                ' and player 5's button is back to transparent.
                Assert.Equal({"300", "0", "0", "0", "0"}, {game.Label15.Text, game.Controls("Label16").Text, game.Label17.Text, game.Label18.Text, game.Label19.Text})
                Assert.Equal(Color.Transparent, game.Button5.BackColor)
            End Sub)
    End Sub

    <Fact>
    Public Sub AfterSomeoneBanks5000EveryoneHasOneMoreTurnThenTheWinnerIsNamed()
        Play.Run(Of form21)(
            Sub(game)
                ' Two rolls of six fives bank 8000 at once. That passes 5000, so player 1's button
                ' is hidden.
                Roll(game.Button1, 5, 5, 5, 5, 5, 5)
                Roll(game.Button1, 5, 5, 5, 5, 5, 5)
                game.Button7.PerformClick()
                Assert.Equal("8000", game.Label15.Text)
                Assert.False(game.Button1.Visible)
                Roll(game.Button2, 1, 1, 1, 2, 3, 4)
                ' Players 2, 3 and 4 stop without a winner being named. Player 5's stop ends the
                ' game, hides every button and names player 1.
                For turn = 2 To 4
                    game.Button7.PerformClick()
                Next
                Assert.DoesNotContain(Play.Messages, Function(text) text.Contains("Wins"))
                game.Button7.PerformClick()
                Assert.All(Players(game), Sub(player) Assert.False(player.Visible))
                Assert.Equal("Player 1 Wins!", Play.Messages.Last())
            End Sub)
    End Sub

    <Theory>
    <InlineData(100, 1, 2, 3, 4, 6, 2)>
    <InlineData(50, 5, 2, 3, 4, 6, 2)>
    <InlineData(250, 1, 1, 5, 2, 3, 4)>
    <InlineData(300, 1, 1, 1, 2, 3, 4)>
    <InlineData(800, 1, 1, 1, 1, 1, 1)>
    <InlineData(200, 2, 2, 2, 3, 4, 6)>
    <InlineData(600, 3, 3, 3, 3, 2, 6)>
    <InlineData(1600, 4, 4, 4, 4, 4, 6)>
    <InlineData(500, 5, 5, 5, 2, 3, 4)>
    <InlineData(4800, 6, 6, 6, 6, 6, 6)>
    <InlineData(1500, 6, 5, 4, 3, 2, 1)>
    <InlineData(0, 2, 3, 4, 6, 2, 3)>
    <InlineData(150, 0, 0, 0, 0, 1, 5)>
    Public Sub ARollScoresOnesFivesAndThreeOrMoreOfAKind(points As Integer, d1 As Integer, d2 As Integer, d3 As Integer, d4 As Integer, d5 As Integer, d6 As Integer)
        ' Zero faces mark dice not rolled, so in the last row only 1 and 5 score: 100 + 50 = 150.
        ' A straight from 6 down to 1 scores 1500.
        Dim score = 0
        zonk.calculateroll(d1, d2, d3, d4, d5, d6, score, 0, 0)
        Assert.Equal(points, score)
    End Sub

    <Theory>
    <InlineData(150, 2, 1, 0, 0, 0, 0, 2, 6)>
    <InlineData(0, 2, 1, 0, 0, 0, 0, 1, 5)>
    <InlineData(0, 3, 1, 0, 0, 0, 2, 6, 2)>
    <InlineData(0, 2, 0, 0, 0, 0, 0, 2, 6)>
    Public Sub BottomsTurnsTwosAndSixesIntoPointsOnlyWhenTakenWithFewerThanThreeDice(points As Integer, bottomscount As Integer, checkedbox As Integer, d1 As Integer, d2 As Integer, d3 As Integer, d4 As Integer, d5 As Integer, d6 As Integer)
        ' A score of 150 comes only with two bottoms dice and the box ticked (1). With bottoms
        ' taken, 1 and 5 score 0, and a count of 3 or an unticked box also scores 0.
        Dim score = 0
        zonk.calculateroll(d1, d2, d3, d4, d5, d6, score, bottomscount, checkedbox)
        Assert.Equal(points, score)
    End Sub
End Class
