''' <summary>
''' Plays single hours through the main form's next-hour button and checks what each hour did. The
''' checks cover the clock and night, water, raids, securing and defending buildings, night
''' assaults, promotions and the all-buildings bonus. A zombie mass of -20 makes ZombieChance 20 +
''' (-20) = 0 for quiet hours. Tests that need fights set Game.RND to FixedRolls. Handlers either
''' play a dialog through its buttons or only look at it.
''' </summary>
Public Class HourTests
    ' A quiet town: no zombie attacks, and everyone inside a secured Mansion, so that no raid goes out.
    Private Sub EveryoneInside()
        Game.ZombieMass = -20
        Ui.Info("Mansion").Secured = True
        Ui.MoveInside("Mansion", Game.Survivors.ToArray())
    End Sub

    Private Sub NextHour()
        Ui.Main.btn_NextHour.PerformClick()
    End Sub

    <Fact>
    Public Sub RankingTheRaidRewardsOrdersThemAndAnEmptyPartyStopsRaiding()
        Ui.Run(Sub()
                   Ui.NewGame()
                   ' Click order sets the ranks: Weapons 1, Survivors 2, Water 3, and the reward
                   ' left unclicked takes 4.
                   Ui.Main.btn_Raid.PerformClick()
                   Assert.Equal({1, 2, 3, 4}, {Game.RaidPriority_Weapons, Game.RaidPriority_Survivors, Game.RaidPriority_MedicineWater, Game.RaidPriority_AmmoSupplies})
                   Assert.True(Game.RaidEveryHour)
                   Assert.True(Ui.Main.Enabled)
                   ' With the party emptied, a further click leaves RaidEveryHour off.
                   Game.Survivors.Clear()
                   Ui.Main.btn_Raid.PerformClick()
                   Assert.False(Game.RaidEveryHour)
               End Sub,
               Function(dialog)
                   Dim raid As frmRaid = TryCast(dialog, frmRaid)
                   If raid Is Nothing Then Return False
                   ' Accept is clicked only once it is enabled; before that, the reward buttons
                   ' are clicked in rank order.
                   If raid.btn_Accept.Enabled Then
                       raid.btn_Accept.PerformClick()
                   ElseIf raid.btn_Weapons.Enabled Then
                       raid.btn_Weapons.PerformClick()
                       raid.btn_Survivors.PerformClick()
                       raid.btn_Water.PerformClick()
                   End If
                   Return True
               End Function)
    End Sub

    <Fact>
    Public Sub AnHourMovesTheClockTrainsSurvivorsAndRunsTheBuildings()
        Ui.Run(Sub()
                   Ui.NewGame()
                   EveryoneInside()
                   ' The Factory is secured too, though no one is in it.
                   Ui.Info("Factory").Secured = True
                   NextHour()
                   ' With no attacks and no raid, the first hour reports nothing.
                   Assert.Null(Ui.Outcomes)
                   Assert.Equal({"7:00AM", "71 hours left"}, {Ui.Main.lbl_Hour.Text, Ui.Main.lbl_HoursLeft.Text})
                   Assert.All(Ui.Info("Mansion").People, Sub(p) Assert.Equal(1, p.Experience))
                   ' Ammo rises from the starting 3 to 4, and water stays at the starting 22.
                   Assert.Equal({4, 22}, {Game.Ammo, Game.Water})
                   Assert.Empty(Game.Survivors)
                   NextHour()
                   ' In the second hour a newcomer reaches the Church and joins the party, so
                   ' Survivors is no longer empty.
                   Assert.Contains("has found their way to the safety of the Church and joined the survivors.", Ui.Outcomes)
                   Assert.Single(Game.Survivors)
                   Assert.Equal({"8:00AM", "70 hours left"}, {Ui.Main.lbl_Hour.Text, Ui.Main.lbl_HoursLeft.Text})
                   Assert.Equal(5, Game.Ammo)
                   ' Hourly raiding is still on from the new game, so the empty party draws this
                   ' question.
                   Assert.Equal("You've organised a raiding schedule, but no one is in the raiding party." & vbNewLine & vbNewLine & "Are you sure you want to continue?", Ui.Messages(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub NightFallsAtEightAndTheSunRisesAtSix()
        Ui.Run(Sub()
                   Ui.NewGame()
                   EveryoneInside()
                   ' 19:00 plus one hour is 20:00, when IsNight turns true; 5:00 plus one is 6:00,
                   ' dawn.
                   Game.GameTime = Date.Today.AddHours(19)
                   NextHour()
                   Assert.Equal(Drawing.Color.DarkBlue, Ui.Main.lbl_Hour.BackColor)
                   Game.GameTime = Date.Today.AddHours(5)
                   NextHour()
                   Assert.Equal(Drawing.Color.Yellow, Ui.Main.lbl_Hour.BackColor)
                   ' The first message is skipped; the two after it are the dusk and dawn notices.
                   Assert.Equal({"Night has fallen. It's too dark to raid. Survivors should hold up in buildings until dawn (6AM).",
                                 "The sun has risen. Survivors can once again raid for supplies."}, Ui.Messages.Skip(1))
               End Sub)
    End Sub

    <Fact>
    Public Sub WithoutWaterSurvivorsGoThirstyUntilTheyDrink()
        Ui.Run(Sub()
                   Ui.NewGame()
                   EveryoneInside()
                   Game.Water = 0
                   ' With no water and TimeToDrink at 3, the hour leaves every survivor in the
                   ' Mansion starved.
                   Game.TimeToDrink = 3
                   NextHour()
                   Assert.All(Ui.Info("Mansion").People, Sub(p) Assert.True(p.Starved))
                   Assert.StartsWith("You have run out of water.", Ui.Outcomes)
                   ' Water refilled to 10 ends the hour at 6, 4 less, matching the four survivors
                   ' inside.
                   Game.Water = 10
                   NextHour()
                   Assert.All(Ui.Info("Mansion").People, Sub(p) Assert.False(p.Starved))
                   Assert.Equal(6, Game.Water)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheHoursEventsArePlayedOneByOne()
        Dim seen As New List(Of String)
        Ui.Run(Sub()
                   Ui.NewGame()
                   EveryoneInside()
                   Game.Water = 0
                   Game.TimeToDrink = 3
                   Game.HoursLeft = 2
                   Game.OddTurn = True
                   NextHour()
                   ' Each event played takes one entry off the list, and Done is enabled only when
                   ' none is left.
                   Assert.Equal({"3 False", "2 False", "1 False", "0 True"}, seen)
                   ' Outcomes are split on line breaks, one line per event, in the order they were
                   ' played.
                   Dim lines As String() = Ui.Outcomes.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
                   Assert.StartsWith("You have run out of water.", lines(0))
                   Assert.StartsWith("Packs of hungry undead are gathering around town.", lines(1))
                   Assert.EndsWith("joined the survivors. ", lines(2))
               End Sub,
               Function(dialog)
                   ' This handler clicks nothing and returns False; it records the list's count
                   ' and Done's state each time it is called.
                   Dim events As frmEvents = TryCast(dialog, frmEvents)
                   If events IsNot Nothing Then seen.Add(events.lb_Encounters.Items.Count & " " & events.btn_Done.Enabled)
                   Return False
               End Function)
    End Sub

    <Fact>
    Public Sub SurvivorsInsideAnUnsecuredBuildingSecureIt()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Game.RND = New FixedRolls(99)
                   Ui.MoveInside("Factory", Game.Survivors(0))
                   Game.Survivors.Clear()
                   NextHour()
                   Assert.True(Ui.Info("Factory").Secured)
                   ' The first log entry records the clearing, and the hour's outcome names the
                   ' Factory.
                   Assert.Contains("The building is now clear and has been secured.", Ui.Logs(0))
                   Assert.Contains("successfully secured the Factory.", Ui.Outcomes)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheRaidFindsTheRewardRankedFirst()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Game.ZombieMass = -20
                   Game.RND = New FixedRolls(1)
                   ' The test expects the rank-1 reward, now Weapons; a roll of 1 falls in rank
                   ' 1's range of 1 to 40 in Priorities.
                   Game.RaidPriority_Weapons = 1
                   Game.RaidPriority_Survivors = 2
                   NextHour()
                   ' Five baseball bats are expected and no new survivor, so the party stays at
                   ' four.
                   Assert.Equal(5, Game.Weapons.Where(Function(w) w.Name = "Baseball bat").Count())
                   Assert.Equal(4, Game.Survivors.Count)
                   Assert.Contains("completed a search for supplies without serious incident.", Ui.Outcomes)
               End Sub)
    End Sub

    <Fact>
    Public Sub DefendersShootWhileTheBarricadesHold()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Game.RND = New FixedRolls(3)
                   Dim defender As Game.Person = Game.Survivors(0)
                   ' A shotgun's 3 ammo is one load, and its damage of 6 brings a zombie down with
                   ' each hit.
                   defender.Weapon = Game.Shotgun()
                   defender.Ammo = 3
                   Ui.MoveInside("Church", defender)
                   Game.Survivors.Clear()
                   NextHour()
                   Assert.Contains("successfully defended the Church.", Ui.Outcomes)
                   ' The Church's barricades fall from a new game's 10 to 8, three zombies die,
                   ' and the load is spent.
                   Assert.Equal({8, 3, 0}, {Ui.Info("Church").Reinforcement, Game.ZombiesKilled, defender.Ammo})
               End Sub)
    End Sub

    <Fact>
    Public Sub HomeDefendersWhoOutnumberTheGroupHoldTheBuildingWithoutAFight()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Game.RND = New FixedRolls(3)
                   For Each defender As Game.Person In Game.Survivors
                       defender.Promo_Home = True
                   Next
                   Ui.MoveInside("Church", Game.Survivors.ToArray())
                   NextHour()
                   Assert.Contains("pick off 3 zombie(s)", Ui.Logs(0))
                   Assert.Contains("successfully defended the Church.", Ui.Outcomes)
                   ' No barricade is lost, so it stays at 10, and the expected ammo in the
                   ' Church's order is 0, 0, 3, 3.
                   Assert.Equal(10, Ui.Info("Church").Reinforcement)
                   Assert.Equal({0, 0, 3, 3}, Ui.Info("Church").People.Select(Function(p) p.Ammo))
               End Sub)
    End Sub

    <Fact>
    Public Sub AnUndefendedBuildingIsOverrun()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Game.RND = New FixedRolls(3)
                   Ui.Info("Factory").Secured = True
                   ' The Church's last attack is set to 5 hours ago, and no one is left inside it.
                   Ui.Info("Church").LastAttack = 5
                   Ui.MoveInside("Factory", Game.Survivors(0))
                   Game.Survivors.Clear()
                   NextHour()
                   Assert.Contains("Left undefended, the Church was overrun by zombies.", Ui.Outcomes)
                   Assert.False(Ui.Info("Church").Secured)
                   ' The Factory stays secured, so losing the Church does not lose the game.
                   Assert.False(Game.GameLose)
               End Sub)
    End Sub

    <Fact>
    Public Sub ThePartyFightsOffANightAssault()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Game.RND = New FixedRolls(30)
                   ' 22:00 is night by IsNight, so the party outside meets an assault instead of
                   ' raiding.
                   Game.GameTime = Date.Today.AddHours(22)
                   ' Two survivors are left, each with a shotgun and one load of 3.
                   Game.Survivors.RemoveRange(2, 2)
                   For Each fighter As Game.Person In Game.Survivors
                       fighter.Weapon = Game.Shotgun()
                       fighter.Ammo = 3
                   Next
                   NextHour()
                   Assert.Contains("successfully defended themselves during an outdoor assualt.", Ui.Outcomes)
                   ' Four zombies die and both loads are spent.
                   Assert.Equal(4, Game.ZombiesKilled)
                   Assert.All(Game.Survivors, Sub(p) Assert.Equal(0, p.Ammo))
               End Sub)
    End Sub

    <Fact>
    Public Sub EightHoursOfExperienceEarnASkill()
        Dim offered As Boolean = True
        Ui.Run(Sub()
                   Ui.NewGame()
                   Game.ZombieMass = -20
                   Dim veteran As Game.Person = Game.Survivors(0)
                   ' 7 plus the hour's point is 8, SurvivorLevels.Seasoned, which brings up
                   ' frmPromote.
                   veteran.Experience = 7
                   ' Lucky is already held, so frmPromote_Load disables its button, and the
                   ' handler records that in offered.
                   veteran.Promo_Lucky = True
                   NextHour()
                   Assert.Equal({True, True, False}, {veteran.Promo_Grizzled, veteran.Promo_Lucky, veteran.Promo_Home Or veteran.Promo_SharpEye Or veteran.Promo_Conserve Or veteran.Promo_SteadyHand})
                   Assert.Null(Game.SurvivorToPromote)
                   Assert.True(Ui.Main.Enabled)
               End Sub,
               Function(dialog)
                   Dim promote As frmPromote = TryCast(dialog, frmPromote)
                   If promote Is Nothing Then Return False
                   offered = promote.btn_Lucky.Enabled
                   promote.btn_Grizzled.PerformClick()
                   Return True
               End Function)
        ' offered is checked after the run, from the value the handler stored.
        Assert.False(offered)
    End Sub

    <Fact>
    Public Sub TheDialogsShowTheirButtonsWhole()
        Dim shown As New HashSet(Of String)
        Dim cut As New HashSet(Of String)
        Ui.Run(Sub()
                   Ui.NewGame()
                   Game.ZombieMass = -20
                   ' Experience 7 brings up frmPromote during the hour, and the Raid click brings
                   ' up frmRaid.
                   Game.Survivors(0).Experience = 7
                   Ui.Main.btn_Raid.PerformClick()
                   NextHour()
               End Sub,
               Function(dialog)
                   If Not {GetType(frmEvents), GetType(frmEncounter), GetType(frmRaid), GetType(frmPromote)}.Contains(dialog.GetType()) Then Return False
                   shown.Add(dialog.Name)
                   For Each button As Button In dialog.Controls.OfType(Of Button)()
                       ' A button whose bounds reach past the client area is cut off, the case
                       ' KeepClientSize handles under Mono.
                       If Not dialog.ClientRectangle.Contains(button.Bounds) Then cut.Add(button.Name)
                   Next
                   Dim raid As frmRaid = TryCast(dialog, frmRaid)
                   ' Only the raid dialog is played through; the others are only measured.
                   If raid Is Nothing Then Return False
                   ' Accept is enabled once three rewards are ranked, on the dialog's next check.
                   For Each button As Button In {raid.btn_Weapons, raid.btn_Survivors, raid.btn_Water, raid.btn_Accept}
                       If button.Enabled Then button.PerformClick()
                   Next
                   Return True
               End Function)
        Assert.Equal(4, shown.Count)
        Assert.Empty(cut)
    End Sub

    <Fact>
    Public Sub HoldingAllSixBuildingsGrantsOneBonusOnce()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Game.ZombieMass = -20
                   Game.RND = New FixedRolls(3)
                   For Each building As Control In Ui.Main.pn_Property.Controls
                       ' Each panel control's Tag is its BuildingInfo, so this secures every
                       ' building on the panel.
                       DirectCast(building.Tag, Game.BuildingInfo).Secured = True
                   Next
                   ' A second hour with every building still held must not repeat the bonus, so
                   ' its message appears once and only the water bonus rises, from 1 to 2.
                   NextHour()
                   NextHour()
                   Assert.Single(Ui.Messages, "The survivors have managed to secure all the buildings in town. As a reward: The store will produce more water.")
                   Assert.Equal({1, 1, 1, 2}, {Game.BuildingBonus_Ammo, Game.BuildingBonus_Supplies, Game.BuildingBonus_Medicine, Game.BuildingBonus_Water})
               End Sub)
    End Sub
End Class
