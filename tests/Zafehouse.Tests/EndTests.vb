Public Class EndTests
    ' Plays one more hour, then reads the score screen and quits, which ends the game.
    Private Function LastHour(ByVal setUp As Action) As List(Of String)
        Dim shown As New List(Of String)
        Ui.Run(Sub()
                   Ui.NewGame()
                   ' ZombieChance becomes 20 + (-20) = 0, so the hour under test meets no zombies.
                   Game.ZombieMass = -20
                   setUp()
                   Ui.Main.btn_NextHour.PerformClick()
                   Assert.False(Ui.Main.Visible)
               End Sub,
               Function(dialog)
                   Dim score As frmWinLose = TryCast(dialog, frmWinLose)
                   If score Is Nothing Then Return False
                   ' The fifth entry recomputes the score, 250 for a win plus CalculateScore, to
                   ' compare with the label in the fourth.
                   shown.AddRange({score.Text, score.lbl_SurvivorsRescued.Text, score.lbl_BuildingsHeld.Text, score.lbl_Score.Text, "Score: " & (If(Game.GameWin, 250, 0) + Game.CalculateScore()), score.lbl_SurvivorsLost.Text})
                   ' Quitting from the score screen ends the game, which is why the form is
                   ' expected hidden after the hour.
                   score.btn_Quit.PerformClick()
                   Return True
               End Function)
        Return shown
    End Function

    <Fact>
    Public Sub OutlastingTheHoursWins()
        Dim shown As List(Of String) = LastHour(Sub()
                                                    Game.HoursLeft = 1
                                                    ' With one hour left, two survivors wait in the
                                                    ' Church, which a new game starts secured. The rest
                                                    ' are dropped, giving 2 rescued and 1 of 6 held.
                                                    Ui.MoveInside("Church", Game.Survivors(0), Game.Survivors(1))
                                                    Game.Survivors.Clear()
                                                End Sub)
        Assert.Equal({"The survivors have escaped the town.", "Survivors rescued: 2", "Buildings held: 1 / 6"}, shown.Take(3))
        Assert.Equal(shown(4), shown(3))
    End Sub

    <Fact>
    Public Sub TheGameIsLostWithNoSurvivorsOrNoSecuredBuilding()
        ' Neither case sets HoursLeft, so the loss comes at the first hour, with 72 hours still
        ' left.
        Dim noSurvivors As List(Of String) = LastHour(Sub() Game.Survivors.Clear())
        Assert.Equal({"The survivors have perished.", "Survivors rescued: 0", "Buildings held: 1 / 6"}, noSurvivors.Take(3))
        Dim noBuilding As List(Of String) = LastHour(Sub()
                                                         Ui.Info("Church").Secured = False
                                                         ' With raiding off, the four survivors stay outside
                                                         ' and all count as lost.
                                                         Game.RaidEveryHour = False
                                                     End Sub)
        Assert.Equal({"The survivors have perished.", "Survivors rescued: 0", "Buildings held: 0 / 6"}, noBuilding.Take(3))
        Assert.Equal(noBuilding(4), noBuilding(3))
        Assert.Equal("Survivors lost: 4", noBuilding(5))
    End Sub

    <Fact>
    Public Sub NewGameOnTheScoreScreenAsksForANewGame()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Game.GameLose = True
                   ' The score screen is shown directly with GameLose set, without playing an
                   ' hour.
                   Ui.Forms.frmWinLose.ShowDialog()
                   Assert.True(Game.DoNewGame)
                   Assert.True(Ui.Main.Enabled)
               End Sub,
               Function(dialog)
                   Dim screen As frmWinLose = TryCast(dialog, frmWinLose)
                   If screen IsNot Nothing Then screen.btn_NewGame.PerformClick()
                   Return screen IsNot Nothing
               End Function)
    End Sub

    ' Uploads the won game's score from the score screen; returns the score it showed.
    Private Function Upload() As String
        Dim score As String = Nothing
        Ui.Run(Sub()
                   Ui.NewGame()
                   Game.GameWin = True
                   Ui.Forms.frmWinLose.ShowDialog()
               End Sub,
               Function(dialog)
                   Dim screen As frmWinLose = TryCast(dialog, frmWinLose)
                   If screen Is Nothing Then Return False
                   ' The score is read off the label so the site's answer can be checked against
                   ' it.
                   score = screen.lbl_Score.Text.Substring("Score: ".Length)
                   screen.btn_UploadScore.PerformClick()
                   Return True
               End Function)
        Return score
    End Function

    <Fact>
    Public Sub UploadingTheScoreTellsItsRankOnTheSite()
        Dim site As Net.HttpListener = Ui.StartSite("1.8")
        Dim score As String
        Try
            score = Upload()
        Finally
            site.Stop()
            Ui.PointAtNoSite()
        End Try
        ' Site.Serve ranks a score as one plus the count of higher scores; with only this score
        ' kept, that is 1 of 1.
        Assert.Equal({"Your score of " & score & " ranks 1 of 1."}, Ui.Messages)
        Assert.Equal({CInt(score)}, Global.Site.Site.Scores)
    End Sub

    <Fact>
    Public Sub UploadingWithoutTheSiteSaysItCouldNotBeReached()
        Upload()
        ' The message carries My.Settings.SiteAddress, which this test expects at port 1, where
        ' nothing answers.
        Assert.Equal({"The score could not be uploaded: http://127.0.0.1:1 could not be reached."}, Ui.Messages)
    End Sub

    <Fact>
    Public Sub ExitAsksFirstAndEndsOnYes()
        ' The first "Are you sure?" is answered No and the form stays shown; the second is
        ' answered Yes and hides it.
        Dim answers As New Queue(Of String)({"No", "Yes"})
        Ui.Run(Sub()
                   Ui.NewGame()
                   Dim main As frmMain = Ui.Main
                   main.btn_Exit.PerformClick()
                   Assert.True(main.Visible)
                   main.btn_Exit.PerformClick()
                   Assert.False(main.Visible)
                   Assert.Equal({"Are you sure?", "Are you sure?"}, Ui.Messages)
               End Sub,
               Function(dialog) Ui.IsMessageBox(dialog) AndAlso Ui.Reply(dialog, answers.Dequeue()))
    End Sub
End Class
