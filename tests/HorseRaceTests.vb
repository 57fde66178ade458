Imports WindowsApplication16

Public Class HorseRaceTests
    ''' <summary>
    ''' Kept in horse order, so an index plus one is the horse's number.
    ''' </summary>
    Private Shared Function Horses(race As Form1) As Label()
        Return {race.Label1, race.Label2, race.Label3, race.Label4}
    End Function

    ''' <summary>
    ''' The winner stands in the 705 to 715 window ahead of the other three when the race stops.
    ''' </summary>
    Private Shared Function Winner(race As Form1) As Integer
        ' Until pumps the form's messages, so the real Timer1 runs the race until Label5 names a
        ' winner.
        Assert.True(Play.Until(Function() race.Label5.Text <> ""), "no horse won")
        Dim lefts = Horses(race).Select(Function(horse) horse.Left).ToList()
        ' IndexOf takes the first label at the greatest Left. For example, lefts {700, 712, 690,
        ' 705} give index 1, which is horse 2. Assert.Single then rejects a tie for first.
        Dim first = lefts.IndexOf(lefts.Max())
        Assert.InRange(lefts(first), 705, 715)
        Assert.Single(lefts.Where(Function(left) left = lefts(first)))
        Assert.False(race.Timer1.Enabled)
        Return first + 1
    End Function

    <Fact>
    Public Sub StartRaceRunsUntilOneHorseWins()
        Play.Run(Of Form1)(
            Sub(race)
                race.Button1.PerformClick()
                Dim first = Winner(race)
                Assert.Equal("HORSE #" & first & " WINS", race.Label5.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub NamedHorsesAreAskedForAndTheWinnerIsCalledByName()
        Play.Run(Of Form1)(
            Sub(race)
                ' Ticking the box raises one input box per horse, and Play answers them with the
                ' replies in order.
                Play.Click(race.CheckBox1)
                Assert.True(race.CheckBox1.Checked)
                Assert.Equal({"Bolt", "Dash", "Flash", "Storm"}, Horses(race).Select(Function(horse) horse.Text))
                race.Button1.PerformClick()
                Dim first = Winner(race)
                ' The name is expected in upper case, so a winning "Dash" shows "DASH WINS".
                Assert.Equal(UCase(Horses(race)(first - 1).Text) & " WINS", race.Label5.Text)
            End Sub, "Bolt", "Dash", "Flash", "Storm")
    End Sub

    <Fact>
    Public Sub RestartPutsTheHorsesBackAndClearsTheNames()
        Play.Run(Of Form1)(
            Sub(race)
                Play.Click(race.CheckBox1)
                race.Button1.PerformClick()
                Winner(race)
                ' Button8 restarts the race: every horse goes back to Left 16, takes its default
                ' name again, and the box and Label5 are cleared.
                race.Button8.PerformClick()
                Assert.All(Horses(race), Sub(horse) Assert.Equal(16, horse.Left))
                Assert.Equal({"HORSE #1", "HORSE #2", "HORSE #3", "HORSE #4"}, Horses(race).Select(Function(horse) horse.Text))
                Assert.False(race.CheckBox1.Checked)
                Assert.Equal("", race.Label5.Text)
            End Sub, "Bolt", "Dash", "Flash", "Storm")
    End Sub
End Class
