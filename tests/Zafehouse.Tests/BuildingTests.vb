''' <summary>
''' Works the main form's building panel through its controls and checks the BuildingInfo records
''' behind it. Selecting a building fills its labels, double-clicks move survivors between the party
''' and a building, and the reinforce button spends supplies on barricades. Each test starts a new
''' game. Tests run one at a time because they share the Game module's state.
''' </summary>
Public Class BuildingTests
    <Fact>
    Public Sub SelectingABuildingShowsItsStatusBarricadesAndOccupants()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Dim factory As Game.BuildingInfo = Ui.Info("Factory")
                   ' 12 falls in the Medium band, above Light at 10 and below Heavy at 20.
                   factory.Reinforcement = 12
                   factory.LastAttack = 3
                   factory.People.Add(Game.GenerateNewPerson())
                   DirectCast(Ui.Main.pn_Property.Controls("Factory"), RadioButton).PerformClick()
                   With Ui.Main
                       Assert.Equal("Factory (Unsecured)", .lbl_BuildingName.Text)
                       Assert.Equal("Reinforcement: Medium", .lbl_Reinforcement.Text)
                       Assert.Equal("Hours since last attack: 3", .lbl_LastAttack.Text)
                       Assert.Equal(factory.People(0).Name, .lbl_PersonName.Text)
                       ' The first line counts the one occupant, and the second is the mark
                       ' expected at 12 points.
                       Assert.Equal("Factory (1)" & vbNewLine & "(###)", .pn_Property.Controls("Factory").Text)
                       ' 24 still reads Strong; only 25, the reinforce cap, reads Fortified.
                       For Each band In {New With {.Points = 0, .Name = "None"}, New With {.Points = 5, .Name = "Weak"}, New With {.Points = 10, .Name = "Light"},
                                         New With {.Points = 20, .Name = "Heavy"}, New With {.Points = 24, .Name = "Strong"}, New With {.Points = 25, .Name = "Fortified"}}
                           factory.Reinforcement = band.Points
                           ' Setting the field changes no label on its own, so the info is
                           ' refreshed before each check.
                           .RefreshBuildingInfo()
                           Assert.Equal("Reinforcement: " & band.Name, .lbl_Reinforcement.Text)
                       Next
                   End With
               End Sub)
    End Sub

    ' Selects the building and double-clicks each survivor in turn, as a player assigns them.
    Private Sub Assign(ByVal building As String, ByVal people As Integer)
        ' Assigning takes the selected survivor out of the party list, so selecting index 0 each
        ' time takes the survivors in party order.
        DirectCast(Ui.Main.pn_Property.Controls(building), RadioButton).PerformClick()
        For i As Integer = 1 To people
            Ui.Main.lb_People.SelectedIndex = 0
            Ui.Raise(Ui.Main.lb_People, "OnDoubleClick", EventArgs.Empty)
        Next
    End Sub

    <Fact>
    Public Sub AssigningToAnUnsecuredBuildingAsksOnceToClearIt()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Dim first As Game.Person = Game.Survivors(0)
                   Assign("Factory", 2)
                   ' With no dialog handler given, the question appears once for two assignments
                   ' and both survivors go in, the first one first.
                   Assert.Equal({"This building is unsecured. Would you like to try and clear it?"}, Ui.Messages)
                   Assert.Equal(first, Ui.Info("Factory").People(0))
                   Assert.Equal(2, Game.Survivors.Count)
                   Assert.StartsWith("Factory (2)", Ui.Main.pn_Property.Controls("Factory").Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub DecliningToClearAnUnsecuredBuildingKeepsTheSurvivorOutside()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Assign("Factory", 1)
                   ' Answering No leaves the Factory empty and the party at the four a new game
                   ' starts with.
                   Assert.Empty(Ui.Info("Factory").People)
                   Assert.Equal(4, Game.Survivors.Count)
               End Sub,
               Function(dialog) Ui.IsMessageBox(dialog) AndAlso Ui.Reply(dialog, "No"))
    End Sub

    <Fact>
    Public Sub AFullBuildingTakesNoMore()
        Ui.Run(Sub()
                   Ui.NewGame()
                   ' The Church takes two; the third double-click gets the full message and that
                   ' survivor stays in the party.
                   Assign("Church", 3)
                   Assert.Equal({"This building is full."}, Ui.Messages)
                   Assert.Equal(2, Ui.Info("Church").People.Count)
                   Assert.Equal(2, Game.Survivors.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub SurvivorsGoBackToTheRaidingPartyOneOrAllAtOnce()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Assign("Church", 2)
                   With Ui.Main
                       ' Each double-click sends one survivor back, so the Church goes from two to
                       ' one, then to none.
                       For Each left As Integer In {1, 0}
                           .lb_PeopleInBuilding.SelectedIndex = 0
                           Ui.Raise(.lb_PeopleInBuilding, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
                           Assert.Equal(left, Ui.Info("Church").People.Count)
                       Next
                       Assert.Empty(Ui.Info("Church").People)
                       Assert.Equal(0, .lb_PeopleInBuilding.Items.Count)
                       ' Four into the Mansion empty the party list, and the all-outside button
                       ' then brings all four back at once.
                       Assign("Mansion", 4)
                       Assert.Equal(0, .lb_People.Items.Count)
                       .btn_AllOutside.PerformClick()
                       Assert.Empty(Ui.Info("Mansion").People)
                       Assert.Equal(4, .lb_People.Items.Count)
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub ReinforcingUsesFivePiecesUpToTwentyFive()
        Ui.Run(Sub()
                   Ui.NewGame()
                   ' A new game's Church is secured at 10 points, so one click reaches 15 and
                   ' spends 5 of the 10 supplies.
                   Ui.Main.btn_Reinforce.PerformClick()
                   Assert.Equal(15, Ui.Info("Church").Reinforcement)
                   Assert.Equal(5, Game.Supplies)
                   Assert.Equal("Reinforcement: Medium", Ui.Main.lbl_Reinforcement.Text)
                   ' From 22 only 3 points fit under the cap of 25, so only 3 supplies are spent,
                   ' leaving 2.
                   Ui.Info("Church").Reinforcement = 22
                   Ui.Main.btn_Reinforce.PerformClick()
                   Assert.Equal(25, Ui.Info("Church").Reinforcement)
                   Assert.Equal(2, Game.Supplies)
                   Ui.Main.btn_Reinforce.PerformClick()
                   Assert.Equal(2, Game.Supplies)
                   DirectCast(Ui.Main.pn_Property.Controls("Factory"), RadioButton).PerformClick()
                   ' Supplies are refilled so that the Factory is refused only because it is
                   ' unsecured.
                   Game.Supplies = 10
                   Ui.Main.btn_Reinforce.PerformClick()
                   Assert.Equal(5, Ui.Info("Factory").Reinforcement)
                   ' Exactly two refusals are expected, in this order: one from the Church clicks,
                   ' then the Factory's.
                   Assert.Equal({"Insufficient supplies to create a proper barracade.", "You need to secure the building before you can fortify it."}, Ui.Messages)
               End Sub)
    End Sub
End Class
