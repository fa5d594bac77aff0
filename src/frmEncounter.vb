' Plays out one encounter held in SelectedEncounter as a timed, round-by-round log. The encounter
' can be a raid, a night assault, a building defence or a zone sweep. On load the form works out
' bonuses and runs the first round at once. After that, each NextRoundTick tick calls ExecuteEvent
' until EncounterCompleted is set; the form then writes the outcome back onto SelectedEncounter,
' charges ammo and, for a successful sweep, adds found resources. The form-level fields carry the
' fight state between ticks. ExecuteEvent decides what kind of round runs, and DoCombat alternates
' between the survivors' side and the zombies' side on each call.
Imports Zafehouse.Core.Game

Public Class frmEncounter
    ''' <summary>
    ''' Number of the round about to run. ExecuteEvent adds one after every round, so inside
    ''' ExecuteEvent the value is the current round; RoundAsTime reads it as elapsed minutes.
    ''' </summary>
    Dim Round As Integer = 1
    ''' <summary>
    ''' Counts only raid rounds spent searching. Rounds spent fighting or meeting zombies do not
    ''' count, and the raid ends when this reaches 8.
    ''' </summary>
    Dim VirtualRounds As Integer = 1
    Dim EncounterCompleted As Boolean
    Dim SharpEyeBonus As Integer
    Dim HomeBonus As Integer
    ''' <summary>
    ''' Counts calls to PerformSuccessfulRaid. ExecuteEvent stops rolling for rewards once this
    ''' equals the party size.
    ''' </summary>
    Dim RewardsCount As Integer
    ''' <summary>
    ''' False means the survivors act on the next DoCombat call, True means the zombies do.
    ''' </summary>
    Dim WhosAttack As Boolean
    ''' <summary>
    ''' DoFight is true while a fight is running. DidFight records that any fight happened, which
    ''' both blocks a second raid ambush and makes ammo get charged at the end.
    ''' </summary>
    Dim DoFight As Boolean
    Dim NumberOfZombies As Integer
    ''' <summary>
    ''' Damage dealt but not yet used to kill a zombie. It carries across attackers and rounds, and
    ''' every 6 points removes one zombie.
    ''' </summary>
    Dim ZombieHP As Integer
    Dim DidFight As Boolean

    Private Sub Done_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Done.Click
        ' The form closes and disposes itself, and focus returns to the events form.
        Me.Close()
        Me.Dispose()
        frmEvents.Focus()
    End Sub

    Private Sub frmEncounter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        KeepClientSize(Me)
        ' Only raids use SharpEyeBonus. Each survivor with Promo_SharpEye adds 2 to the 45 raid
        ' reward chance, so two such survivors give 49.
        If SelectedEncounter.EventType = EventTypes.Raid Then
            For Each Person As Person In SelectedEncounter.Building.People
                If Person.Promo_SharpEye Then
                    SharpEyeBonus += 2
                End If
            Next
        End If

        ' The first round runs here, before the timer is enabled, so the log never opens empty.
        ' The timer then drives every later round.
        ExecuteEvent()
        btn_NextRound.Focus()
        NextRoundTick.Enabled = True
    End Sub

    ''' <summary>
    ''' Formats Round as a clock stamp "[hh:mm:ss] ": Round is taken as minutes, and the seconds are
    ''' a random decoration. For example, Round 75 gives hour 1 and minute 75 - 60 = 15, shown as
    ''' "[01:15:ss] ". Hour, Min and Sec are strings compared as numbers through implicit
    ''' conversion, which is how the leading zero is added.
    ''' </summary>
    Private Function RoundAsTime() As String
        Dim Hour As String = Int(Round / 60)
        If Hour < 10 Then
            Hour = "0" & Hour & ":"
        Else
            Hour = Hour & ":"
        End If
        Dim MinsCalc As Integer = Int(Round / 60) * 60
        Dim Min As String = Round - MinsCalc
        If Min < 10 Then
            Min = "0" & Min & ":"
        Else
            Min = Min & ":"
        End If
        Dim Sec As String = RND.Next(0, 45)
        If Sec < 10 Then
            Sec = "0" & Sec
        End If
        Return "[" & Hour & Min & Sec & "] "
    End Function

    ''' <summary>
    ''' Picks at most one reward from a single Chance roll. The Priorities ranges are checked in a
    ''' fixed order (weapons, survivors, ammo/supplies, medicine/water), and the first range that
    ''' contains the roll wins. If no range contains the roll, nothing is added, but RewardsCount
    ''' still goes up.
    ''' </summary>
    Private Function PerformSuccessfulRaid() As String
        Dim Reward As String = ""

        Dim Chance As Integer = RND.Next(1, 100)
        ' Total splits the paired reward types: 0 to 2 gives ammo rather than supplies, and 0 to 3
        ' gives water rather than medicine.
        Dim Total As Integer = RND.Next(5)
        If ifChanceWithin(Chance, RaidPriority_Weapons) Then
            ' Slots 1 to 7 are filled and slot 0 stays empty, so Index has to fall in 1..7. Pistol
            ' and Rifle each take two slots, so they come up more often than the other weapons.
            Dim Weapons(7) As WeaponType
            Dim Index As Integer = RND.Next(1, 8)
            Weapons(1) = Bat()
            Weapons(2) = Machete()
            Weapons(3) = Pistol()
            Weapons(4) = Pistol()
            Weapons(5) = Rifle()
            Weapons(6) = Rifle()
            Weapons(7) = Shotgun()

            Core.Game.Weapons.Add(Weapons(Index))
            Reward &= "A " & Weapons(Index).Name & " was found in the back of a truck. "
        ElseIf ifChanceWithin(Chance, RaidPriority_Survivors) Then
            Dim newPerson As Person = GenerateNewPerson()
            SelectedEncounter.Building.People.Add(newPerson)
            Reward &= newPerson.Name & " was rescued from their home. "
        ElseIf ifChanceWithin(Chance, RaidPriority_AmmoSupplies) Then
            If Total <= 2 Then
                Core.Game.Ammo += RaidBonus_Ammo
                Reward &= "Boxes of ammunition have been discovered inside a car boot. "
            Else
                Core.Game.Supplies += RaidBonus_Supplies
                Reward &= "The party has scavenged metal from a smashed car for use in barricades. "
            End If
        ElseIf ifChanceWithin(Chance, RaidPriority_MedicineWater) Then
            If Total <= 3 Then
                Core.Game.Water += RaidBonus_Water
                Reward &= "The party has taken bottles of water from a convenience store. "
            Else
                Core.Game.Medicine += RaidBonus_Medicine
                Reward &= "A first aid kit was found in a crumpled box. "
            End If
        End If
        RewardsCount += 1
        Return Reward
    End Function

    Private Function ifChanceWithin(ByVal Chance As Integer, ByVal rewardType As Integer) As Boolean
        ' Both ends of the Priorities row are inclusive. If a row runs from 1 to 30, a roll of 30
        ' matches and a roll of 31 does not.
        If Chance >= Priorities(rewardType, 0) And Chance <= Priorities(rewardType, 1) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Builds one log line for the current round and appends it. The round's behaviour depends on
    ''' the event type and on Round: round 1 introduces the party, and later rounds search, explore
    ''' or call DoCombat while DoFight is set.
    ''' </summary>
    Private Sub ExecuteEvent()
        Dim Time As String = RoundAsTime()

        Dim ApproachVerb As String = "approaches"
        If SelectedEncounter.Building.People.Count > 1 Then
            ApproachVerb = "approach"
        End If

        Select Case SelectedEncounter.EventType
            Case EventTypes.NightAssault
                If Round = 1 Then
                    Time &= Game.GetPeopleAsString(SelectedEncounter.Building.People)
                    If FinalHour() Then
                        ' In the final hour the group grows as fewer buildings are held. For
                        ' example, a ZombieParty of 10 with 2 buildings held gives 20 + 10 * 0.45
                        ' * 4 = 38 zombies.
                        NumberOfZombies = 20 + ZombieParty() * 0.45 * (6 - Game.GetBuildingsHeld())
                        Time &= " try to find cover as " & NumberOfZombies & " zombie(s) approach them from the outskirts of town. "
                    Else
                        NumberOfZombies = ZombieParty()
                        Time &= " try to find cover as " & NumberOfZombies & " zombie(s) approach them from the darkness. "
                    End If
                    ' Night assaults always go straight to combat. DoCombat sets
                    ' EncounterCompleted when the last zombie falls or the party is gone.
                    DoFight = True
                Else
                    If DoFight Then
                        Time &= DoCombat()
                    End If
                End If
            Case EventTypes.Raid
                If Round = 1 Then
                    Time &= Game.GetPeopleAsString(SelectedEncounter.Building.People)
                    Time &= " venture from the town centre in search of supplies. "
                Else
                    Dim Chance As Integer = RND.Next(1, 100)
                    If DoFight Then
                        Time &= DoCombat()
                    ElseIf Chance < ZombieChance() And DidFight = False Then
                        ' The product is turned into an Integer and can come out as 0, so it is
                        ' raised to 1 to make sure a started fight has a target.
                        NumberOfZombies = ZombieParty() * 0.66
                        If NumberOfZombies = 0 Then
                            NumberOfZombies = 1
                        End If
                        Time &= "The party has encountered " & NumberOfZombies & " zombie(s)!"
                        DoFight = True
                    Else
                        ' This check comes before the reward roll, so a raid gets at most seven
                        ' search rounds, and the eighth counted round only ends it.
                        If VirtualRounds = 8 Then
                            EncounterCompleted = True
                            DoFight = False
                            Time &= "The party has finished their sweep. "
                        Else
                            Dim Rand As Integer = RND.Next(1, 100)
                            Dim RaidChance As Integer = 45 + SharpEyeBonus
                            ' A reward needs both a roll within 45 plus SharpEyeBonus and fewer
                            ' rewards so far than there are survivors. A party of two can
                            ' therefore gain at most two rewards.
                            If Rand <= RaidChance And RewardsCount < SelectedEncounter.Building.People.Count Then
                                Time &= PerformSuccessfulRaid()
                            Else
                                Time &= "A few moments of searching turn up nothing. "
                            End If
                            VirtualRounds += 1
                        End If
                    End If
                End If
            Case EventTypes.DefendBuilding
                If Round = 1 Then
                    If SelectedEncounter.Building.People.Count = 0 Then
                        Time &= "The zombies overrun the undefended structure! "
                        EncounterCompleted = True
                    Else
                        ' HomeBonus is counted before the zombie group is sized, then capped at
                        ' that size further down, so it never removes more zombies than there are.
                        HomeBonus = GetHomeBonus(SelectedEncounter.Building)
                        NumberOfZombies = ZombieParty()
                        If NightAssaultSuccess Then
                            ' A successful night assault earlier cuts this defence by a quarter,
                            ' and the flag is cleared so the cut applies only once. For example,
                            ' 12 zombies become Math.Round(9.0) = 9.
                            NumberOfZombies = Math.Round(NumberOfZombies * 0.75, 0)
                            NightAssaultSuccess = False
                        End If
                        If NumberOfZombies < 0 Then
                            NumberOfZombies = 0
                        End If
                        Time &= Game.GetPeopleAsString(SelectedEncounter.Building.People)
                        If SelectedEncounter.Building.People.Count = 1 Then
                            Time &= " watches as " & NumberOfZombies & " zombie(s) approach the " & SelectedEncounter.Building.Name & ". "
                        Else
                            Time &= " watch as " & NumberOfZombies & " zombie(s) approach the " & SelectedEncounter.Building.Name & ". "
                        End If
                        ' Each defender with Promo_Home removes one zombie before combat starts. When
                        ' they remove the whole group, the building is held without a fight.
                        If HomeBonus > 0 Then
                            HomeBonus = Math.Min(HomeBonus, NumberOfZombies)
                            Time &= " The survivors are able to pick off " & HomeBonus & " zombie(s) before they reach the building. "
                            NumberOfZombies -= HomeBonus
                            EncounterCompleted = NumberOfZombies = 0
                        End If
                    End If
                ElseIf NumberOfZombies > 0 Then
                    Time &= DoCombat()
                End If

            Case EventTypes.SecureZone
                If Round = 1 Then
                    Time &= Game.GetPeopleAsString(SelectedEncounter.Building.People)
                    Time &= " " & ApproachVerb & " the " & SelectedEncounter.Building.Name & "."
                Else
                    If Round = 2 Then
                        ' Chooses one of three ways of entering the building. The text changes,
                        ' but the result does not.
                        Select Case RND.Next(1, 4)
                            Case 1
                                Time &= "The front door is unlocked, the party has entered the building."
                            Case 2
                                Time &= "An opened window on the ground floor provides easy access. The party is now inside."
                            Case 3
                                Time &= "After climbing the roof, the party enters via an upstairs window."
                        End Select
                    Else
                        If DoFight Then
                            Time &= DoCombat()
                        Else
                            ' The sweep ends on round 10, but only if no fight is running on that
                            ' round.
                            If Round = 10 Then
                                Time &= "The building is now clear and has been secured."
                                EncounterCompleted = True
                            Else
                                Dim Rand As Integer = RND.Next(1, 100)
                                If Rand < ZombieChance() Then
                                    ' Half a party is turned into an Integer and can round to 0; a
                                    ' ZombieParty of 1 gives 0.5, which becomes 0. That case is
                                    ' then raised to 1.
                                    NumberOfZombies = ZombieParty() / 2
                                    If NumberOfZombies = 0 Then
                                        NumberOfZombies = 1
                                    End If
                                    Time &= "The party has encountered " & NumberOfZombies & " zombie(s)!"
                                    DoFight = True
                                Else
                                    Time &= "No encounters, looks clear so far."
                                End If
                            End If
                        End If
                    End If
                End If
        End Select
        ' Each round's text ends with a CR LF pair so the next round starts on a new log line.
        tb_Log.Text &= Time & Chr(13) & Chr(10)
        Round += 1
    End Sub

    ''' <summary>
    ''' Counts defenders with Promo_Home. Each one removes one zombie before a building defence
    ''' starts.
    ''' </summary>
    Private Function GetHomeBonus(ByVal Building As BuildingInfo) As Integer
        Dim HomeDefenders As Integer = 0
        For Each Person As Person In Building.People
            If Person.Promo_Home Then
                HomeDefenders += 1
            End If
        Next
        Return HomeDefenders
    End Function

    ''' <summary>
    ''' Runs one side's turn and flips WhosAttack before returning. On the survivors' turn, damage
    ''' builds up in ZombieHP and kills zombies. On the zombies' turn, they either wear down the
    ''' barricades or bite survivors. DidFight is set on every call so ammo is charged once the
    ''' encounter ends.
    ''' </summary>
    Private Function DoCombat() As String
        Dim Report As String = ""
        Dim ReportStarted As Boolean = True
        DidFight = True
        ' WhosAttack starts False and is flipped at the end of every call, so the survivors strike
        ' first and the two sides then take turns round by round.
        If Not WhosAttack Then
            For Each Person As Person In SelectedEncounter.Building.People
                ' While a defended building still has more than 1 Reinforcement, survivors holding
                ' a melee weapon or an empty gun stay at the entry and deal no damage.
                If SelectedEncounter.EventType = EventTypes.DefendBuilding And SelectedEncounter.Building.Reinforcement > 1 And (Person.Weapon.IsMelee Or (Not Person.Weapon.IsMelee And Person.Ammo = 0)) Then
                    Report &= Person.Name & " waits by the building's entry in case zombies break in. "
                    Report &= Chr(13) & Chr(10)
                Else
                    'This bit controls the combat logic, rather than the description
                    Dim Description As String = "hits "
                    ' AmmoUse is only compared with Person.Ammo here and is never subtracted. Ammo
                    ' is spent once, when the encounter finishes.
                    Dim AmmoUse As Integer = Person.Weapon.AmmoNeed
                    If Person.Promo_Conserve Then
                        AmmoUse -= 1
                    End If

                    Select Case Person.Weapon.IsMelee
                        Case False
                            If Person.Ammo >= AmmoUse Then
                                Description = " fires"
                            Else
                                Description = " whips"
                            End If
                        Case True
                            Description = " swings"
                    End Select

                    Dim Weapon As String = Person.Weapon.Name.ToLower
                    If Not Person.Weapon.IsMelee And Person.Ammo = 0 Then
                        Weapon = "empty " & Weapon
                    End If
                    If Person.Starved Then
                        'controls whether the person can fight or not at all 
                        Report &= Person.Name & " is too weak from thirst to fight. "
                        Report &= Chr(13) & Chr(10)
                    Else
                        'This half is pure description and holds no logic, assumed hit with every round fired
                        Report &= Person.Name & Description & " at a zombie with their " & Weapon & ". The zombie stumbles. "
                        Report &= Chr(13) & Chr(10)
                        'Start the combat logic
                        If Not Person.Weapon.IsMelee And Person.Ammo < AmmoUse Then
                            'Assume zombies only take 1 hp damage if a ranged weapon was used but no ammo was left to use
                            ZombieHP += 1
                        Else
                            ZombieHP += Person.Weapon.Damage
                        End If

                        If Person.Promo_SteadyHand Then
                            ZombieHP += 1
                        End If

                        ' At most one zombie dies per attacker, because the check runs once. For
                        ' example, ZombieHP 8 kills one and leaves 2, and ZombieHP 13 kills one
                        ' and leaves 7 for the next attacker.
                        If ZombieHP >= 6 Then
                            'One zombie dies
                            NumberOfZombies -= 1
                            ZombieHP -= 6
                            Report &= "A zombie collapses to the ground. "
                            ZombiesKilled += 1
                            If NumberOfZombies > 0 Then
                                'Report how many left if there are any left
                                Report &= NumberOfZombies & " zombie(s) left. "
                            End If
                            Report &= Chr(13) & Chr(10)
                        End If

                        If NumberOfZombies = 0 Then
                            'May as well break the loop once they've all been killed
                            Report &= "That seems to be the last one."
                            ' Clearing a group lowers ZombieMass by one, but never takes it below
                            ' ZombieMassMinimum.
                            If ZombieMass > ZombieMassMinimum Then
                                ZombieMass -= 1
                            End If
                            ' A raid is not ended by winning a fight. DoFight goes false, and
                            ' ExecuteEvent goes back to searching on the next round.
                            If SelectedEncounter.EventType <> EventTypes.Raid Then
                                EncounterCompleted = True
                            End If
                            DoFight = False
                            Exit For
                        End If
                    End If
                End If
            Next
        Else
            'Denote that the zombies are attacking
            If SelectedEncounter.EventType = EventTypes.DefendBuilding And SelectedEncounter.Building.Reinforcement > 0 Then
                SelectedEncounter.Building.Reinforcement -= 1
                If SelectedEncounter.Building.Reinforcement = 0 Then
                    Report &= "The fortifications have failed, zombies are pouring into the building! "
                Else
                    'The more reinforcement left the less reports you get on the breaking up
                    Report &= "The zombies smash their fists against the building's fortifications. "
                    ' The cases are checked from the top, so Reinforcement 12 reads as failing and
                    ' 25 or more reads as well-fortified.
                    Select Case SelectedEncounter.Building.Reinforcement
                        Case Is <= 5
                            Report &= "The barricades are about to collapse. "
                        Case Is <= 10
                            Report &= "The barricades are failing. "
                        Case Is <= 15
                            Report &= "The barricades are breaking down. "
                        Case Is <= 20
                            Report &= "The barricades are holding. "
                        Case Is < 25
                            Report &= "The barricades are hardly damaged. "
                        Case Is >= 25
                            Report &= "The building is well-fortified. "
                    End Select
                End If
            Else
                Dim Burbled As Boolean = False
                ' The loop limit is read once when the loop starts. A corpse that rises here adds
                ' to NumberOfZombies but only attacks from the next zombie turn.
                For i = 1 To NumberOfZombies
                    If SelectedEncounter.Building.People.Count = 0 Then Exit For

                    'Who the zombies are attacking
                    Dim AttackedIndex As Integer = RND.Next(0, SelectedEncounter.Building.People.Count)
                    Dim WhoAttacked As Person = SelectedEncounter.Building.People(AttackedIndex)

                    'Is the zombie attack successful
                    Dim RndAttack As Integer = RND.Next(1, 100)
                    'Is the wound fatal
                    Dim Wounded As Integer = RND.Next(1, 100)

                    Dim GunsOrMelee As Integer = 0
                    ' A loaded gun takes 30 off the bite chance, and any other weapon that is not
                    ' Fists takes 10. Promo_Grizzled takes another 10, so a Grizzled gunner with
                    ' ammo lowers the bite threshold by 40.
                    If Not WhoAttacked.Weapon.IsMelee And WhoAttacked.Ammo > 0 Then
                        GunsOrMelee = 30
                    ElseIf WhoAttacked.Weapon.Name <> "Fists" Then
                        GunsOrMelee = 10
                    End If

                    If WhoAttacked.Promo_Grizzled Then
                        GunsOrMelee += 10
                    End If

                    If RndAttack <= MeleeBiteChance - GunsOrMelee Then
                        Report &= WhoAttacked.Name & " has been bitten by a zombie and "
                        WhoAttacked.Wounds += 1
                        Select Case WhoAttacked.Wounds
                            Case 1
                                Report &= "is injured. "
                            Case 2
                                Report &= "has grevious wounds. "
                            Case Is > 2
                                ' Lucky only saves the bearer on the third wound; the fourth is
                                ' fatal.
                                If WhoAttacked.Promo_Lucky And WhoAttacked.Wounds = 3 Then
                                    Report &= "is critically injured, but fights the pain. "
                                Else
                                    Report &= "has died. "
                                    WhoAttacked.Dead = True
                                    SelectedEncounter.DeadPeople.Add(WhoAttacked)
                                    ' The dead survivor is moved to DeadPeople. The
                                    ' end-of-encounter summaries use that list to tell a wiped-out
                                    ' party from a building nobody defended.
                                    SelectedEncounter.Building.People.Remove(WhoAttacked)
                                    SurvivorsLost += 1
                                    ' An infected death counts as turned rather than lost and adds
                                    ' one zombie to the group.
                                    If WhoAttacked.Infected Then
                                        SurvivorsLost -= 1
                                        SurvivorsTurned += 1
                                        Report &= WhoAttacked.Name & "'s corpse comes back to life!"
                                        NumberOfZombies += 1
                                    End If
                                End If
                        End Select
                        'Have they been infected
                        If Wounded <= MeleeInfectionRisk And WhoAttacked.Dead = False Then
                            Report &= "The wound burns. "
                            WhoAttacked.Infected = True
                        End If
                        Report &= Chr(13) & Chr(10)
                    ElseIf Not Burbled Then
                        Report = Report & "The zombies shamble about. "
                        Report &= Chr(13) & Chr(10)
                        Burbled = True
                    End If
                Next
            End If
            ' Checked after either kind of zombie turn. If the party is gone, the encounter ends
            ' whatever the event type.
            If SelectedEncounter.Building.People.Count = 0 Then
                Report &= "You have lost contact with the party. "
                EncounterCompleted = True
            End If
        End If
        WhosAttack = Not WhosAttack
        Return Report
    End Function

    Private Sub btn_NextRound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_NextRound.Click
        ' Shortens the timer interval so the remaining rounds play out almost at once. The same
        ' ExecuteEvent path runs either way.
        NextRoundTick.Interval = 10
    End Sub

    ''' <summary>
    ''' Makes six separate rolls, one for each resource, so one sweep can find several things or
    ''' nothing. Each chance starts at 10, and the building name raises some of them; a roll of 20
    ''' or less finds supplies in a Warehouse but needs 10 or less elsewhere. When nothing is found,
    ''' the heading is dropped and an empty string is returned.
    ''' </summary>
    Private Function FindResources() As String
        Dim Report As String = ""

        'Generates resources player has found in a building
        Dim SurvivorChance As Integer = 10
        Dim SuppliesChance As Integer = 10
        Dim WaterChance As Integer = 10
        Dim AmmoChance As Integer = 10
        Dim WeaponsChance As Integer = 10
        Dim MedicineChance As Integer = 10

        Select Case SelectedEncounter.Building.Name
            Case "Warehouse"
                SuppliesChance = 20
                AmmoChance = 12
            Case "Store"
                WaterChance = 20
                SurvivorChance = 12
            Case "Factory"
                AmmoChance = 20
                SuppliesChance = 12
            Case "Mansion"
                SurvivorChance = 30
            Case "Hospital"
                MedicineChance = 20
                SurvivorChance = 12
            Case "House"
                SuppliesChance = 12
                AmmoChance = 12
                MedicineChance = 12
                SurvivorChance = 12
                WaterChance = 12
                WeaponsChance = 12
        End Select

        Dim FoundSurvivorChance As Integer = RND.Next(1, 100)
        Dim FoundSuppliesChance As Integer = RND.Next(1, 100)
        Dim FoundWaterChance As Integer = RND.Next(1, 100)
        Dim FoundAmmoChance As Integer = RND.Next(1, 100)
        Dim FoundWeaponsChance As Integer = RND.Next(1, 100)
        Dim FoundMedicineChance As Integer = RND.Next(1, 100)

        Report = "The party found: "

        If FoundSurvivorChance <= SurvivorChance Then
            Dim newPerson As Person = GenerateNewPerson()
            ' The new survivor starts with 0 or 1 wounds, which decides whether the report says
            ' injured.
            newPerson.Wounds = RND.Next(2)
            SelectedEncounter.Building.People.Add(newPerson)
            If newPerson.Wounds = 0 Then
                Report &= "A survivor, "
            Else
                Report &= "An injured survivor, "
            End If
            Report &= newPerson.Name & ". "
        End If
        If FoundSuppliesChance <= SuppliesChance Then
            'Supplies are used for fortifications
            Supplies += 2
            Report &= "Some barracading supplies. "
        End If
        If FoundWaterChance <= WaterChance Then
            Water += 3
            Report &= "A few litres of fresh water. "
        End If
        If FoundAmmoChance <= AmmoChance Then
            Ammo += 3
            Report &= "A box of ammunition. "
        End If
        If FoundWeaponsChance <= WeaponsChance Then
            Weapons.Add(Pistol())
            Report &= "A pistol in a locker. "
        End If
        If FoundMedicineChance <= MedicineChance Then
            Medicine += 1
            Report &= "Some bandages and antibiotics. "
        End If
        If Report = "The party found: " Then
            Report = ""
        End If
        Return Report
    End Function

    ''' <summary>
    ''' Runs one round for each tick. When EncounterCompleted is set, the controls switch over and
    ''' the event's outcome is written. The type and the counts of living and dead survivors choose
    ''' among failure, a costly success and a clean success.
    ''' </summary>
    Private Sub NextRoundTick_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextRoundTick.Tick
        ExecuteEvent()
        If EncounterCompleted Then
            btn_NextRound.Enabled = False
            NextRoundTick.Enabled = False
            btn_Done.Enabled = True
            btn_Done.Focus()
            If SelectedEncounter.EventType = EventTypes.SecureZone Then
                If SelectedEncounter.Building.People.Count = 0 Then
                    SelectedEncounter.Failed = True
                    SelectedEncounter.ResolvedDescription = Game.GetPeopleAsString(SelectedEncounter.DeadPeople) & " died attempting to secure the " & SelectedEncounter.Building.Name & "."
                Else
                    ' Any survivor left means the zone is secured; the deaths only change the
                    ' wording.
                    If SelectedEncounter.Building.People.Count > 0 And SelectedEncounter.DeadPeople.Count > 0 Then
                        SelectedEncounter.Building.Secured = True
                        SelectedEncounter.ResolvedDescription = Game.GetPeopleAsString(SelectedEncounter.Building.People) & " successfully secured the " & SelectedEncounter.Building.Name & "." & " However, " & Game.GetPeopleAsString(SelectedEncounter.DeadPeople) & " died in the process."
                    Else
                        SelectedEncounter.Building.Secured = True
                        SelectedEncounter.ResolvedDescription = Game.GetPeopleAsString(SelectedEncounter.Building.People) & " successfully secured the " & SelectedEncounter.Building.Name & "."
                    End If
                End If
            ElseIf SelectedEncounter.EventType = EventTypes.DefendBuilding Then
                If SelectedEncounter.Building.People.Count = 0 And SelectedEncounter.DeadPeople.Count > 0 Then
                    SelectedEncounter.Failed = True
                    SelectedEncounter.Building.Secured = False
                    SelectedEncounter.ResolvedDescription = Game.GetPeopleAsString(SelectedEncounter.DeadPeople) & " died attempting to defend the " & SelectedEncounter.Building.Name & "."
                ElseIf SelectedEncounter.Building.People.Count > 0 And SelectedEncounter.DeadPeople.Count > 0 Then
                    SelectedEncounter.ResolvedDescription = Game.GetPeopleAsString(SelectedEncounter.Building.People) & " successfully defended the " & SelectedEncounter.Building.Name & "." & " However, " & Game.GetPeopleAsString(SelectedEncounter.DeadPeople) & " died in the process."
                ElseIf SelectedEncounter.Building.People.Count = 0 And SelectedEncounter.DeadPeople.Count = 0 Then
                    SelectedEncounter.Failed = True
                    SelectedEncounter.Building.Secured = False
                    SelectedEncounter.ResolvedDescription = "Left undefended, the " & SelectedEncounter.Building.Name & " was overrun by zombies."
                Else
                    tb_Log.Text &= RoundAsTime() & "The building was defended without casualties."
                    SelectedEncounter.ResolvedDescription = Game.GetPeopleAsString(SelectedEncounter.Building.People) & " successfully defended the " & SelectedEncounter.Building.Name & "."
                End If
            ElseIf SelectedEncounter.EventType = EventTypes.NightAssault Then
                If SelectedEncounter.Building.People.Count = 0 And SelectedEncounter.DeadPeople.Count > 0 Then
                    SelectedEncounter.Failed = True
                    SelectedEncounter.ResolvedDescription = Game.GetPeopleAsString(SelectedEncounter.DeadPeople) & " died while fending off zombies in an outdoor assault. "
                ElseIf SelectedEncounter.Building.People.Count > 0 And SelectedEncounter.DeadPeople.Count > 0 Then
                    SelectedEncounter.ResolvedDescription = Game.GetPeopleAsString(SelectedEncounter.Building.People) & " successfully protected themselves from an outdoor attack. " & SelectedEncounter.Building.Name & "However, " & Game.GetPeopleAsString(SelectedEncounter.DeadPeople) & " died in the process."
                    ' Both night assault success branches set NightAssaultSuccess. The next
                    ' building defence then shrinks its zombie group by a quarter.
                    NightAssaultSuccess = True
                Else
                    tb_Log.Text &= RoundAsTime() & "The party has successfully protected itself."
                    SelectedEncounter.ResolvedDescription = Game.GetPeopleAsString(SelectedEncounter.Building.People) & " successfully defended themselves during an outdoor assualt."
                    NightAssaultSuccess = True
                End If
            ElseIf SelectedEncounter.EventType = EventTypes.Raid Then
                If SelectedEncounter.Building.People.Count = 0 And SelectedEncounter.DeadPeople.Count > 0 Then
                    SelectedEncounter.Failed = True
                    SelectedEncounter.ResolvedDescription = Game.GetPeopleAsString(SelectedEncounter.DeadPeople) & " died while searching for resources."
                ElseIf SelectedEncounter.Building.People.Count > 0 And SelectedEncounter.DeadPeople.Count > 0 Then
                    SelectedEncounter.ResolvedDescription = Game.GetPeopleAsString(SelectedEncounter.Building.People) & " completed a search for resources. However, " & Game.GetPeopleAsString(SelectedEncounter.DeadPeople) & " died in the process."
                Else
                    SelectedEncounter.ResolvedDescription = Game.GetPeopleAsString(SelectedEncounter.Building.People) & " completed a search for supplies without serious incident."
                End If
            End If
            ' Each survivor with a ranged weapon pays one shot's worth of ammo once per encounter,
            ' however many rounds were fought. For example, AmmoNeed 2 with Promo_Conserve costs
            ' 1, so Ammo 5 becomes 4. A survivor who cannot pay the full cost keeps what they
            ' have.
            If DidFight Then
                'Handles the consevation of ammo power
                For Each Person As Person In SelectedEncounter.Building.People
                    If Not Person.Weapon.IsMelee Then
                        Dim AmmoNeed As Integer = Person.Weapon.AmmoNeed
                        If Person.Promo_Conserve Then
                            AmmoNeed -= 1
                        End If
                        If Person.Ammo >= AmmoNeed Then
                            Person.Ammo -= AmmoNeed
                        End If
                    End If
                Next
            End If
            ' Only a sweep that did not fail searches the building for resources.
            If SelectedEncounter.Failed = False Then
                If SelectedEncounter.EventType = EventTypes.SecureZone Then
                    tb_Log.Text &= Chr(13) & Chr(10) & FindResources()
                End If
            End If
        Else
            btn_NextRound.Focus()
        End If
        ' Moves the caret to the end and scrolls, so the newest round stays visible as the log
        ' grows.
        tb_Log.SelectionStart = tb_Log.Text.Length
        tb_Log.ScrollToCaret()
        tb_Log.SelectionLength = 0
    End Sub
End Class
