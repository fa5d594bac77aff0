''' <summary>
''' Checks the game's rules without playing a turn: which hours count as night, which hour is the
''' last one, the final score, and how survivor names are joined into a sentence. The clock checks
''' set Game.GameTime directly. The score check runs inside Ui.Run because it needs a new game and
''' the main window's building info.
''' </summary>
Public Class RulesTests
    <Fact>
    Public Sub NightRunsFromEightUntilDawnAndTheLastHourFollowsTheWarning()
        Dim hours As New List(Of String)
        ' 20 and 6 are the first hours of night and of day, and 19 and 5 are the hours just before
        ' them, so both edges are checked from each side.
        For Each hour As Integer In {19, 20, 5, 6}
            Game.GameTime = Date.Today.AddHours(hour)
            ' Each entry packs the three flags into one string, so a single Equal checks all four
            ' hours.
            hours.Add(hour & " " & Game.IsNight() & " " & Game.IsStartNight() & " " & Game.IsStartDay())
        Next
        Assert.Equal({"19 False False False", "20 True True False", "5 True False False", "6 False False True"}, hours)
        ' FinalHour turns true when one hour is left, not two.
        Game.HoursLeft = 2
        Assert.False(Game.FinalHour())
        Game.HoursLeft = 1
        Assert.True(Game.FinalHour())
    End Sub

    <Fact>
    Public Sub TheScoreFollowsTheExampleInItsComment()
        Ui.Run(Sub()
                   Ui.NewGame()
                   ' This leaves three survivors, with experience 20, 10 and 10, one of them
                   ' infected, plus one secured building and these kill and loss counts; together
                   ' they must score 410.
                   Game.Survivors.RemoveAt(3)
                   Game.Survivors(0).Experience = 20
                   Game.Survivors(1).Experience = 10
                   Game.Survivors(2).Experience = 10
                   Game.Survivors(2).Infected = True
                   Ui.Info("Factory").Secured = True
                   Game.ZombiesKilled = 10
                   Game.SurvivorsLost = 1
                   Game.SurvivorsTurned = 0
                   Assert.Equal(410, Game.CalculateScore())
               End Sub)
    End Sub

    <Fact>
    Public Sub NamesAreJoinedWithCommasAndAnAnd()
        Dim people As New List(Of Game.Person)
        ' An empty list gives an empty string. One name stands alone, and only the last two names
        ' are joined by "and".
        Assert.Equal("", Game.GetPeopleAsString(people))
        people.Add(New Game.Person With {.Name = "Ann"})
        Assert.Equal("Ann", Game.GetPeopleAsString(people))
        people.Add(New Game.Person With {.Name = "Bob"})
        people.Add(New Game.Person With {.Name = "Cy"})
        Assert.Equal("Ann, Bob and Cy", Game.GetPeopleAsString(people))
    End Sub
End Class
