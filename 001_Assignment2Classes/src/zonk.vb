''' <summary>
''' Rolls six dice and scores a throw for a dice game. Six shared routines each set one of the
''' caller's die variables to a random face. calculateroll then reads all six values, tallies how
''' many of each face appear, and changes the caller's running score through a ByRef parameter. The
''' class keeps no state of its own, so the caller must roll before scoring and must reset the score
''' between turns if it needs to.
''' </summary>
Friend Class zonk
    ''' <summary>
    ''' Rnd returns a value from 0 up to but not including 1, so Int(Rnd() * 6) is a whole number
    ''' from 0 to 5, each as likely as the others, and adding 1 gives a face from 1 to 6.
    ''' roll2 to roll6 work the same way.
    ''' </summary>
    Public Shared Sub roll1(ByRef dice1 As Integer)
        ' If Randomize has not been called first, Rnd gives the same sequence on every run, so the
        ' rolled faces repeat from run to run.
        dice1 = Int(Rnd() * 6) + 1
    End Sub
    Public Shared Sub roll2(ByRef dice2 As Integer)
        dice2 = Int(Rnd() * 6) + 1
    End Sub
    Public Shared Sub roll3(ByRef dice3 As Integer)
        dice3 = Int(Rnd() * 6) + 1
    End Sub
    Public Shared Sub roll4(ByRef dice4 As Integer)
        dice4 = Int(Rnd() * 6) + 1
    End Sub
    Public Shared Sub roll5(ByRef dice5 As Integer)
        dice5 = Int(Rnd() * 6) + 1
    End Sub
    Public Shared Sub roll6(ByRef dice6 As Integer)
        dice6 = Int(Rnd() * 6) + 1
    End Sub
    ''' <summary>
    ''' Adds to playerscore rather than replacing it, so a caller that wants the score of this throw
    ''' alone must pass in zero. The dice, bottomscount and checkedbox are only read, even though
    ''' they are passed ByRef. bottomscount and checkedbox only decide whether the per-die
    ''' adjustments at the end apply.
    ''' </summary>
    Public Shared Sub calculateroll(ByRef dice1 As Integer, ByRef dice2 As Integer, ByRef dice3 As Integer, ByRef dice4 As Integer, ByRef dice5 As Integer, ByRef dice6 As Integer, ByRef playerscore As Integer, ByRef bottomscount As Integer, ByRef checkedbox As Integer)
        Dim ones, twos, threes, fours, fives, sixes As Integer
        ' ones to sixes count the dice showing 1 to 6. Each die adds to at most one count, and a
        ' die outside 1 to 6 adds to none.
        If dice1 = 1 Then
            ones = ones + 1
        End If
        If dice2 = 1 Then
            ones = ones + 1
        End If
        If dice3 = 1 Then
            ones = ones + 1
        End If
        If dice4 = 1 Then
            ones = ones + 1
        End If
        If dice5 = 1 Then
            ones = ones + 1
        End If
        If dice6 = 1 Then
            ones = ones + 1
        End If
        If dice1 = 2 Then
            twos = twos + 1
        End If
        If dice2 = 2 Then
            twos = twos + 1
        End If
        If dice3 = 2 Then
            twos = twos + 1
        End If
        If dice4 = 2 Then
            twos = twos + 1
        End If
        If dice5 = 2 Then
            twos = twos + 1
        End If
        If dice6 = 2 Then
            twos = twos + 1
        End If
        If dice1 = 3 Then
            threes = threes + 1
        End If
        If dice2 = 3 Then
            threes = threes + 1
        End If
        If dice3 = 3 Then
            threes = threes + 1
        End If
        If dice4 = 3 Then
            threes = threes + 1
        End If
        If dice5 = 3 Then
            threes = threes + 1
        End If
        If dice6 = 3 Then
            threes = threes + 1
        End If
        If dice1 = 4 Then
            fours = fours + 1
        End If
        If dice2 = 4 Then
            fours = fours + 1
        End If
        If dice3 = 4 Then
            fours = fours + 1
        End If
        If dice4 = 4 Then
            fours = fours + 1
        End If
        If dice5 = 4 Then
            fours = fours + 1
        End If
        If dice6 = 4 Then
            fours = fours + 1
        End If
        If dice1 = 5 Then
            fives = fives + 1
        End If
        If dice2 = 5 Then
            fives = fives + 1
        End If
        If dice3 = 5 Then
            fives = fives + 1
        End If
        If dice4 = 5 Then
            fives = fives + 1
        End If
        If dice5 = 5 Then
            fives = fives + 1
        End If
        If dice6 = 5 Then
            fives = fives + 1
        End If
        If dice1 = 6 Then
            sixes = sixes + 1
        End If
        If dice2 = 6 Then
            sixes = sixes + 1
        End If
        If dice3 = 6 Then
            sixes = sixes + 1
        End If
        If dice4 = 6 Then
            sixes = sixes + 1
        End If
        If dice5 = 6 Then
            sixes = sixes + 1
        End If
        If dice6 = 6 Then
            sixes = sixes + 1
        End If
        ' Ones score 100 per die up to five, but six ones give 800 rather than 600. A single 1 or
        ' a pair of 1s scores here, while twos, threes, fours and sixes score nothing below three
        ' of a kind.
        Select Case ones
            Case 1
                playerscore = playerscore + 100
            Case 2
                playerscore = playerscore + 200
            Case 3
                playerscore = playerscore + 300
            Case 4
                playerscore = playerscore + 400
            Case 5
                playerscore = playerscore + 500
            Case 6
                playerscore = playerscore + 800
        End Select
        ' From three of a kind upward, each extra matching die doubles the points: three 2s give
        ' 200, four give 400, five give 800 and six give 1600. Threes, fours and sixes follow the
        ' same doubling from 300, 400 and 600.
        Select Case twos
            Case 3
                playerscore = playerscore + 200
            Case 4
                playerscore = playerscore + 400
            Case 5
                playerscore = playerscore + 800
            Case 6
                playerscore = playerscore + 1600

        End Select
        Select Case threes
            Case 3
                playerscore = playerscore + 300
            Case 4
                playerscore = playerscore + 600
            Case 5
                playerscore = playerscore + 1200
            Case 6
                playerscore = playerscore + 2400
        End Select
        Select Case fours
            Case 3
                playerscore = playerscore + 400
            Case 4
                playerscore = playerscore + 800
            Case 5
                playerscore = playerscore + 1600
            Case 6
                playerscore = playerscore + 3200
        End Select
        ' Fives mix both patterns: one or two score 50 each, three jump to 500, and each further
        ' five doubles that, so four give 1000 and six give 4000.
        Select Case fives
            Case 1
                playerscore = playerscore + 50
            Case 2
                playerscore = playerscore + 100
            Case 3
                playerscore = playerscore + 500
            Case 4
                playerscore = playerscore + 1000
            Case 5
                playerscore = playerscore + 2000
            Case 6
                playerscore = playerscore + 4000
        End Select
        ' With the adjustments below switched on, each 6 also adds 100 on its own, so three 6s
        ' would total 900.
        Select Case sixes
            Case 3
                playerscore = playerscore + 600
            Case 4
                playerscore = playerscore + 1200
            Case 5
                playerscore = playerscore + 2400
            Case 6
                playerscore = playerscore + 4800
        End Select
        ' For faces 1 to 6, a sum of 21 and a product of 720 hold together only when all six dice
        ' differ, which means a run of 1 to 6. Such a run has also earned 100 for its single 1 and
        ' 50 for its single 5 above, so it totals 1500.
        If dice1 + dice2 + dice3 + dice4 + dice5 + dice6 = 21 And dice1 * dice2 * dice3 * dice4 * dice5 * dice6 = 720 Then
            playerscore = playerscore + 1350
        End If
        ' When checkedbox is 1 and bottomscount is below 3, each 2 adds 50 and each 6 adds 100,
        ' whatever the tallies above gave. For example, dice 1,1,1,2,6,6 score 300 from the ones
        ' table. The adjustments then add 50 for the 2 and 200 for the 6s, and subtract 300 for
        ' the 1s below, for 250 in all.
        If dice1 = 2 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore + 50
        End If
        If dice1 = 6 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore + 100
        End If
        If dice2 = 2 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore + 50
        End If
        If dice2 = 6 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore + 100
        End If
        If dice3 = 2 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore + 50
        End If
        If dice3 = 6 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore + 100
        End If
        If dice4 = 2 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore + 50
        End If
        If dice4 = 6 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore + 100
        End If
        If dice5 = 2 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore + 50
        End If
        If dice5 = 6 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore + 100
        End If
        If dice6 = 2 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore + 50
        End If
        If dice6 = 6 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore + 100
        End If
        ' Under the same condition, each 5 subtracts 50 and each 1 subtracts 100, so a lone 1 or 5
        ' nets zero. The tables give at least 100 per 1 and 50 per 5, so the change from one call
        ' is never negative. A run of 1 to 6 gains 150 above and loses 150 here, keeping its 1500.
        If dice1 = 5 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore - 50
        End If
        If dice1 = 1 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore - 100
        End If
        If dice2 = 5 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore - 50
        End If
        If dice2 = 1 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore - 100
        End If
        If dice3 = 5 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore - 50
        End If
        If dice3 = 1 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore - 100
        End If
        If dice4 = 5 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore - 50
        End If
        If dice4 = 1 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore - 100
        End If
        If dice5 = 5 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore - 50
        End If
        If dice5 = 1 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore - 100
        End If
        If dice6 = 5 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore - 50
        End If
        If dice6 = 1 And bottomscount < 3 And checkedbox = 1 Then
            playerscore = playerscore - 100
        End If

    End Sub
End Class
