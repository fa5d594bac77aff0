''' <summary>
''' Drives the main window's survivor panel on a new game: the people list, the weapon combo, the
''' equip, discard, load and treat buttons, and the key shortcuts sent to lb_People through
''' Ui.Raise. After each step the tests check the survivor, the shared weapon pool in Game.Weapons,
''' the ammo stock in Game.Ammo and Game.Medicine. Pool lists the pool's names in order, so each
''' swap can be compared as a whole. Message boxes are answered with OK by Ui.Proceed, and their
''' texts are collected in Ui.Messages.
''' </summary>
Public Class SurvivorTests
    Private Function Pool() As String()
        Return Game.Weapons.Select(Function(w) w.Name).ToArray()
    End Function

    <Fact>
    Public Sub EquippingSwapsWithThePoolAndReturnsTheAmmo()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Dim gunner As Game.Person = Game.Survivors(2)
                   With Ui.Main
                       .lb_People.SelectedIndex = 2
                       .cb_Weapons.SelectedIndex = 1
                       ' Equipping the bat (index 1) sends the pistol's 3 rounds back to the
                       ' stock. The stock ends at 6, so it started at 3 (3 + 3).
                       .btn_Equip.PerformClick()
                       Assert.Equal("Baseball bat", gunner.Weapon.Name)
                       Assert.Equal(0, gunner.Ammo)
                       Assert.Equal(6, Game.Ammo)
                       ' The bat leaves the pool, and the pistol that was swapped out is added at
                       ' the end.
                       Assert.Equal({"Fists", "Pistol"}, Pool())
                       .lb_People.SelectedIndex = 2
                       .cb_Weapons.SelectedIndex = 0
                       .btn_Equip.PerformClick()
                       Assert.Equal("Fists", gunner.Weapon.Name)
                       ' Equipping Fists does not remove Fists from the pool. The bat is still
                       ' added at the end.
                       Assert.Equal({"Fists", "Pistol", "Baseball bat"}, Pool())
                       .lb_People.SelectedIndex = 2
                       .cb_Weapons.SelectedIndex = 1
                       .btn_Equip.PerformClick()
                       Assert.Equal("Pistol", gunner.Weapon.Name)
                       Assert.Equal({"Fists", "Baseball bat"}, Pool())
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub CtrlRemovesShiftGivesTheBestAndDiscardKeepsFists()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Dim gunner As Game.Person = Game.Survivors(3)
                   ' The pool is now Fists, bat, Rifle, Shotgun.
                   Game.Weapons.Add(Game.Rifle())
                   Game.Weapons.Add(Game.Shotgun())
                   With Ui.Main
                       .lb_People.SelectedIndex = 3
                       ' Shift gives the Shotgun to the pistol holder, not the Rifle. The pistol
                       ' goes to the end of the pool, and its 3 rounds raise the stock to 6.
                       Ui.Raise(.lb_People, "OnKeyDown", New KeyEventArgs(Keys.ShiftKey))
                       Assert.Equal("Shotgun", gunner.Weapon.Name)
                       Assert.Equal(6, Game.Ammo)
                       Assert.Equal({"Fists", "Baseball bat", "Rifle", "Pistol"}, Pool())
                       .lb_People.SelectedIndex = 0
                       ' Ctrl takes survivor 0's bat into the pool and leaves them Fists, without
                       ' using up the pool's Fists.
                       Ui.Raise(.lb_People, "OnKeyDown", New KeyEventArgs(Keys.ControlKey))
                       Assert.Equal("Fists", Game.Survivors(0).Weapon.Name)
                       Assert.Equal({"Fists", "Baseball bat", "Rifle", "Pistol", "Baseball bat"}, Pool())
                       ' This discards index 2 (Rifle), then index 0 (Fists). Only the Rifle goes,
                       ' so Fists cannot be discarded.
                       For Each index As Integer In {2, 0}
                           .cb_Weapons.SelectedIndex = index
                           .btn_Discard.PerformClick()
                       Next
                       Assert.Equal({"Fists", "Baseball bat", "Pistol", "Baseball bat"}, Pool())
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub EquippingAndDiscardingThePoolsLastWeaponKeepsTheGameGoing()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Dim gunner As Game.Person = Game.Survivors(2)
                   With Ui.Main
                       .lb_People.SelectedIndex = 2
                       ' Ctrl puts the gunner's pistol at the end of the pool, where index 2 will
                       ' find it.
                       Ui.Raise(.lb_People, "OnKeyDown", New KeyEventArgs(Keys.ControlKey))
                       Assert.Equal({"Fists", "Baseball bat", "Pistol"}, Pool())
                       .lb_People.SelectedIndex = 2
                       .cb_Weapons.SelectedIndex = 2
                       .btn_Equip.PerformClick()
                       Assert.Equal("Pistol", gunner.Weapon.Name)
                       Assert.Equal({"Fists", "Baseball bat"}, Pool())
                       .cb_Weapons.SelectedIndex = 1
                       ' Discarding the bat leaves only Fists, and the combo then shows Fists
                       ' rather than an empty entry.
                       .btn_Discard.PerformClick()
                       Assert.Equal({"Fists"}, Pool())
                       Assert.Equal("Fists", .cb_Weapons.Text)
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub LoadingAmmoTakesBoxesByTheWeaponsNeed()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Dim gunner As Game.Person = Game.Survivors(2)
                   With Ui.Main
                       .lb_People.SelectedIndex = 2
                       ' Loading 2 sets the gunner to 2 rounds and returns the surplus: from 3
                       ' rounds and a stock of 3, the result is 2 and 4.
                       .btn_2Load.PerformClick()
                       Assert.Equal({2, 4}, {gunner.Ammo, Game.Ammo})
                       ' The 3 key loads 3, taking one round from the stock: 3 and 3.
                       Ui.Raise(.lb_People, "OnKeyDown", New KeyEventArgs(Keys.D3))
                       Assert.Equal({3, 3}, {gunner.Ammo, Game.Ammo})
                       ' Emptying returns all 3 rounds: 0 and 6.
                       .btn_AmmoEmpty.PerformClick()
                       Assert.Equal({0, 6}, {gunner.Ammo, Game.Ammo})
                       gunner.Weapon = Game.Rifle()
                       Game.Ammo = 5
                       ' With a rifle and a stock of 5, this load changes nothing.
                       .btn_3Load.PerformClick()
                       Assert.Equal({0, 5}, {gunner.Ammo, Game.Ammo})
                       .lb_People.SelectedIndex = 0
                       ' Survivor 0 holds a bat, and a load of 1 leaves both counts unchanged.
                       .btn_1Load.PerformClick()
                       Assert.Equal({0, 5}, {Game.Survivors(0).Ammo, Game.Ammo})
                   End With
                   ' The two loads that changed nothing raise just one message between them.
                   Assert.Equal({"Insufficient ammo to perform a loadout."}, Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub MedicineTreatsOneWoundAKit()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Dim wounded As Game.Person = Game.Survivors(1)
                   wounded.Wounds = 2
                   With Ui.Main
                       .lb_People.SelectedIndex = 1
                       Assert.True(.btn_Treat.Enabled)
                       ' One kit treats one wound: Wounds goes from 2 to 1 and medicine to 1, so
                       ' the stock started at 2.
                       .btn_Treat.PerformClick()
                       Assert.Equal({1, 1}, {wounded.Wounds, Game.Medicine})
                       Assert.Equal("Status: Injured", .lbl_Status.Text)
                       ' The tilde key treats a wound as the button does, using the last kit.
                       Ui.Raise(.lb_People, "OnKeyDown", New KeyEventArgs(Keys.Oemtilde))
                       Assert.Equal({0, 0}, {wounded.Wounds, Game.Medicine})
                       Assert.Equal("Status: Healthy", .lbl_Status.Text)
                       ' Treat is disabled once the survivor is healthy.
                       Assert.False(.btn_Treat.Enabled)
                       wounded.Wounds = 1
                       ' With no medicine left, the key leaves the wound and raises the single
                       ' message checked below.
                       Ui.Raise(.lb_People, "OnKeyDown", New KeyEventArgs(Keys.Oemtilde))
                       Assert.Equal(1, wounded.Wounds)
                   End With
                   Assert.Equal({"Insufficient medicine to provide treatment."}, Ui.Messages)
               End Sub)
    End Sub
End Class
