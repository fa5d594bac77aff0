''' <summary>
''' Runs the main screen of a zombie-survival strategy game: it places randomly sized building
''' buttons on a property panel, binds the survivor and weapon list boxes to shared lists in Game,
''' and draws the resource gauges as rows of coloured block panels. Player actions such as moving
''' survivors between the raiding party and buildings, equipping, loading ammo, healing and
''' barricading change Game.Survivors, the BuildingInfo held in each button's Tag, Game.Weapons and
''' the resource counters, then rebind the lists and redraw. SelectedBuilding is the shared pointer
''' to the building being edited. Each press of the next-hour button runs survivor upkeep, the
''' events dialog, the win and lose checks and building production, then advances the clock.
''' </summary>
Public Class frmMain

	''' <summary>
	''' The building whose details and occupant list are shown. BuildingClick replaces it on every
	''' building click, and Load sets it through Church.PerformClick, so most methods treat its Tag
	''' as a BuildingInfo.
	''' </summary>
	Dim SelectedBuilding As Control = Church

	''' <summary>
	''' The order matters here. Game.Initialise runs before any list is filled, and DisplayMember is
	''' set before the DataSources are bound. GenerateProperty attaches BuildingClick to Church, so
	''' it must run before Church.PerformClick. The gauge panels must exist before
	''' RefreshGeneralInfo colours them.
	''' </summary>
	Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.Text = "Zafehouse v" & Game.Version
		' The help dialog is modal, so setup waits until the player closes it.
		frmHelp.ShowDialog()
		Game.Initialise()
		lb_People.DisplayMember = "GetListState"
		lb_PeopleInBuilding.DisplayMember = "GetListState"
		cb_Weapons.DisplayMember = "GetName"
		GenerateProperty()
		RefreshSurvivorsList()
		InitialiseWater()
		InitialiseAmmo()
		InitialiseMeds()
		InitialiseSupplies()
		RefreshGeneralInfo()
		DoDateTime()
		' Raises BuildingClick for Church, which sets SelectedBuilding and fills the building
		' panel before the first hour.
		Church.PerformClick()
		RefreshWeaponList()
		lb_People.Focus()
	End Sub
	''' <summary>
	''' Redraws all four resource gauges from the current Game counters. The Initialise* methods
	''' must already have created the block panels.
	''' </summary>
	Private Sub RefreshGeneralInfo()
		UpdateWater()
		UpdateAmmo()
		UpdateMeds()
		UpdateSupplies()
	End Sub
	Private Sub RefreshSurvivorsList()
		' Unbinding first makes the list box reread Game.Survivors after the new people are added.
		lb_People.DataSource = Nothing
		' Adds four starting survivors and does not clear existing ones. Indexes 0 and 1 get a
		' bat. Indexes 2 and 3 get a pistol and 3 ammo.
		For i As Integer = 0 To 3
			Dim add As Game.Person = Game.GenerateNewPerson
			If i <= 1 Then
				add.Weapon = Game.Bat
			Else
				add.Weapon = Game.Pistol
				add.Ammo = 3
			End If
			Game.Survivors.Add(add)
		Next
		lb_People.DataSource = Game.Survivors
	End Sub
	Private Sub RefreshWeaponList()
		' Fists goes into the pool so the combo always offers a way to strip a weapon. The shown
		' code never removes Fists from the pool, and RefreshWeapons relies on index 0 existing.
		cb_Weapons.DataSource = Nothing
		Game.Weapons.Add(Game.Fists)
		Game.Weapons.Add(Game.Bat)
		cb_Weapons.DataSource = Game.Weapons
	End Sub
	''' <summary>
	''' Creates Church as a small secured building with light barricades, then one toggle-style
	''' RadioButton per entry of Game.BuildingNames from 1 to Game.Buildings. Each BuildingInfo
	''' lives in the button's Tag, and later code reads buildings only from there.
	''' </summary>
	Private Sub GenerateProperty()
		Dim bInfoC As New Game.BuildingInfo
		With bInfoC
			.Name = "Church"
			.Size = 2
			.AttackChance = 0
			.Reinforcement = 10
			.Secured = True
			.People = New List(Of Game.Person)
		End With

		Church.Tag = bInfoC
		Church.ForeColor = Color.Blue
		' Ordinary buildings hold 3 people and start at reinforcement 5 with red text, meaning not
		' secured. A Mansion holds 6 and uses a fixed 100x120 size instead of the random one.
		For i As Integer = 1 To Game.Buildings
			Dim pnButtonProto As New RadioButton
			Dim buildOffLeft As Integer
			Dim buildOffTop As Integer
			Dim failedPlacements As Integer
			Dim buildHeight As Integer = Game.RND.Next(70, 110)
			Dim buildWidth As Integer = Game.RND.Next(80, 105)
			Dim bInfo As New Game.BuildingInfo
			bInfo.Size = 3
			If Game.BuildingNames(i) = "Mansion" Then
				bInfo.Size = 6
				buildHeight = 120
				buildWidth = 100
			End If
			pnButtonProto.Name = Game.BuildingNames(i)
			pnButtonProto.Text = pnButtonProto.Name
			pnButtonProto.ForeColor = Color.Red
			bInfo.Name = pnButtonProto.Name
			bInfo.Reinforcement = 5
			bInfo.People = New List(Of Game.Person)
			pnButtonProto.Appearance = Appearance.Button
			pnButtonProto.FlatStyle = FlatStyle.Flat
			pnButtonProto.TextAlign = ContentAlignment.MiddleCenter
			pnButtonProto.AutoSize = False
			pnButtonProto.Width = buildWidth
			pnButtonProto.Height = buildHeight
			pnButtonProto.BackColor = Color.White
			' The button joins the panel before placement. notIntersect skips the candidate
			' itself, so it is tested only against the buildings already placed.
			AddHandler pnButtonProto.Click, AddressOf BuildingClick
			pnButtonProto.Tag = bInfo
			pn_Property.Controls.Add(pnButtonProto)
            ' Picks random positions until the button clears every other control. Subtracting the
            ' size and taking Abs shifts the button back from the offset. For example, offset 40
            ' with width 90 gives Left 50. After 100 failed tries the button is removed and i is
            ' stepped back, so the same name is tried again on the next pass with a fresh random
            ' size.
            Do
                buildOffLeft = Game.RND.Next(25, pn_Property.Width)
                buildOffTop = Game.RND.Next(25, pn_Property.Height)
                pnButtonProto.Left = Math.Abs(buildOffLeft - buildWidth)
                pnButtonProto.Top = Math.Abs(buildOffTop - buildHeight)
                If notIntersect(pnButtonProto) Then
                    Exit Do
                Else
                    failedPlacements += 1
                    If failedPlacements >= 100 Then
                        pn_Property.Controls.Remove(pnButtonProto)
                        i -= 1
                        Exit Do
                    End If
                End If
            Loop
        Next
		' Church comes from the designer, not this loop, so it gets the shared click handler
		' separately.
		AddHandler Church.Click, AddressOf BuildingClick
	End Sub
	''' <summary>
	''' Properties are late-bound through sender, so any control whose Tag is a BuildingInfo works
	''' here. All panel buttons are whitened and only the checked one turns orange. "Overrun" takes
	''' precedence over the secured or unsecured text.
	''' </summary>
	Sub BuildingClick(ByVal sender As Object, ByVal e As EventArgs)
		For Each ctl As Control In pn_Property.Controls
			ctl.BackColor = Color.White
		Next
		If sender.checked = True Then
			sender.backcolor = Color.Orange
		End If
		Dim status As String = ""
		Select Case sender.tag.Secured
			Case True
				status = " (Secured)"
			Case False
				status = " (Unsecured)"
		End Select
		If sender.tag.Overrun = True Then
			status = " (Overrun)"
		End If
		lbl_BuildingName.Text = sender.tag.Name & status
		SelectedBuilding = sender
		RefreshBuildingInfo()
		' Selects the first occupant so the keyboard shortcuts act on someone in the building
		' straight away.
		If SelectedBuilding.Tag.People.Count > 0 Then
			lb_PeopleInBuilding.Focus()
			lb_PeopleInBuilding.SelectedIndex = 0
		End If
	End Sub
	''' <summary>
	''' Sets the barricade label by banding Reinforcement. For example, 12 gives "Medium" and 25 or
	''' more gives "Fortified". It then rebinds the occupant list and relabels every building
	''' button.
	''' </summary>
	Public Sub RefreshBuildingInfo()
		With DirectCast(SelectedBuilding.Tag, Game.BuildingInfo)
			lbl_Reinforcement.Text = "Reinforcement: "
			Select Case .Reinforcement
				Case Is <= 0
					lbl_Reinforcement.Text &= "None"
				Case Is <= 5
					lbl_Reinforcement.Text &= "Weak"
				Case Is <= 10
					lbl_Reinforcement.Text &= "Light"
				Case Is <= 15
					lbl_Reinforcement.Text &= "Medium"
				Case Is <= 20
					lbl_Reinforcement.Text &= "Heavy"
				Case Is < 25
					lbl_Reinforcement.Text &= "Strong"
				Case Is >= 25
					lbl_Reinforcement.Text &= "Fortified"
			End Select

			lbl_LastAttack.Text = "Hours since last attack: " & .LastAttack
			lb_PeopleInBuilding.DataSource = Nothing
			' A fresh BindingContext plus the null DataSource forces a full rebind. A plain
			' List(Of T) raises no change notifications, so the list box would otherwise keep
			' showing stale items.
			lb_PeopleInBuilding.BindingContext = New BindingContext
			lb_PeopleInBuilding.DisplayMember = "GetListState"
			lb_PeopleInBuilding.DataSource = .People
		End With
		' Every button is rebuilt as name, occupant count in brackets, a line break and a
		' barricade bar. Text colour is blue when secured and red when not.
		For Each ctl As Control In pn_Property.Controls
			Dim barricadeSymbol As String = ""
			Dim barricadeBlips As String() = {"#", "##", "###", "####", "#####", "######"}

			With DirectCast(ctl.Tag, Game.BuildingInfo)
				If .People.Count > 0 Then
					ctl.Text = .Name & " (" & .People.Count & ")"
				Else
					ctl.Text = .Name
				End If
				If .Reinforcement <= 0 Then
					barricadeSymbol = ""
				Else
					' Reinforcement / 5 is a Double converted to an index. For example, 10 selects
					' "###" and 25 selects "######".
					barricadeSymbol = "(" & barricadeBlips(.Reinforcement / 5) & ")"
				End If
				ctl.Text &= vbNewLine & barricadeSymbol
				If .Secured = True Then
					If ctl Is SelectedBuilding Then
						lbl_BuildingName.Text = .Name & " (Secured)"
					End If
					ctl.ForeColor = Color.Blue
				Else
					If ctl Is SelectedBuilding Then
						lbl_BuildingName.Text = .Name & " (Unsecured)"
					End If
					ctl.ForeColor = Color.Red
				End If
			End With
		Next
	End Sub
	''' <summary>
	''' Returns False when the candidate touches any other control's bounds grown by 15 pixels on
	''' every side. This keeps buildings apart by that margin. The candidate is skipped by reference
	''' so it never collides with itself.
	''' </summary>
	Public Function notIntersect(ByVal control As Control) As Boolean
		For Each item As Control In pn_Property.Controls
			Dim rect As Rectangle = item.Bounds
			With rect
				.Inflate(15, 15)
			End With
			If control.Bounds.IntersectsWith(rect) And Not control Is item Then
				Return False
			End If
		Next
		Return True
	End Function
	Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
		Dim message As DialogResult = MsgBox("Are you sure?", MsgBoxStyle.YesNo)
		If message = Global.System.Windows.Forms.DialogResult.Yes Then
			Application.Exit()
		End If
	End Sub
	''' <summary>
	''' Rebinds both people lists after Survivors or a building's People list has changed in place.
	''' Selection is lost, so callers reselect their target afterwards.
	''' </summary>
	Private Sub RefreshPeople()
		lb_People.DataSource = Nothing
		lb_PeopleInBuilding.DataSource = Nothing
		lb_People.BindingContext = New BindingContext
		lb_PeopleInBuilding.BindingContext = New BindingContext
		lb_People.ValueMember = "GetListState"
		lb_People.DisplayMember = "GetListState"
		lb_People.DataSource = Game.Survivors
		lb_PeopleInBuilding.ValueMember = "GetListState"
		lb_PeopleInBuilding.DisplayMember = "GetListState"
		lb_PeopleInBuilding.DataSource = SelectedBuilding.Tag.People
	End Sub
	''' <summary>
	''' Rebinds the weapon combo to Game.Weapons and selects the first entry.
	''' </summary>
	Private Sub RefreshWeapons()
		cb_Weapons.DataSource = Nothing
		cb_Weapons.BindingContext = New BindingContext
		cb_Weapons.DataSource = Game.Weapons
		cb_Weapons.DisplayMember = "GetName"
		cb_Weapons.SelectedIndex = 0
	End Sub
	Private Sub btn_AddSurvivor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AddSurvivor.Click
		AddSurvivorToBuilding()
	End Sub
	''' <summary>
	''' A survivor can enter only when one is selected in the raiding list and the building is not
	''' overrun. An empty unsecured building asks for confirmation first, since entering it means
	''' trying to clear it.
	''' </summary>
	Private Sub AddSurvivorToBuilding()
		Dim cancel As Boolean
		If lb_People.SelectedItem IsNot Nothing Then
			If SelectedBuilding.Tag.Overrun Then
				MsgBox("This building has been overrun! You must abandon it.")
				cancel = True
			Else
				If SelectedBuilding.Tag.Secured = False And lb_PeopleInBuilding.Items.Count = 0 Then
					Dim result As DialogResult = MsgBox("This building is unsecured. Would you like to try and clear it?", MsgBoxStyle.YesNo)
					If result = Global.System.Windows.Forms.DialogResult.No Then
						cancel = True
					End If
				End If
			End If
		Else
			cancel = True
		End If
		If Not cancel Then
			' Capacity is BuildingInfo.Size, checked against the occupant list box, which is bound
			' to the same People list.
			If lb_PeopleInBuilding.Items.Count >= SelectedBuilding.Tag.Size Then
				MsgBox("This building is full.")
			Else
				' Moves the person object from the raiding party to the building. The same object
				' goes into People before being taken out of Survivors.
				SelectedBuilding.Tag.People.Add(lb_People.SelectedItem)
				Game.Survivors.Remove(lb_People.SelectedItem)
                SelectedBuilding.Text = SelectedBuilding.Tag.Name
                If SelectedBuilding.Tag.People.Count > 0 Then
                SelectedBuilding.Text &= " (" & SelectedBuilding.Tag.People.Count & ")"
                End If
                RefreshPeople()
				RefreshBuildingInfo()
				' Rebinding dropped the selection, so the first remaining raider is selected to
				' allow repeated adds.
				If lb_People.Items.Count > 0 Then
					lb_People.SelectedIndex = 0
				End If
			End If
		End If
	End Sub
	Private Sub btn_MoveBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_MoveBack.Click
		MoveSurvivorOutside()
	End Sub
	''' <summary>
	''' Reverses AddSurvivorToBuilding with no capacity or security checks. The lists refresh even
	''' when nothing was selected.
	''' </summary>
	Private Sub MoveSurvivorOutside()
		If lb_PeopleInBuilding.SelectedItem IsNot Nothing Then
			Game.Survivors.Add(lb_PeopleInBuilding.SelectedItem)
			SelectedBuilding.Tag.People.Remove(lb_PeopleInBuilding.SelectedItem)
            SelectedBuilding.Text = SelectedBuilding.Tag.Name
            If SelectedBuilding.Tag.People.Count > 0 Then
            SelectedBuilding.Text &= " (" & SelectedBuilding.Tag.People.Count & ")"
            End If
        End If
        RefreshPeople()
        RefreshBuildingInfo()
        If lb_PeopleInBuilding.Items.Count > 0 Then
            lb_PeopleInBuilding.SelectedIndex = 0
        End If
	End Sub
	''' <summary>
	''' The raiding list is checked first. The two SelectedIndexChanged handlers clear the other
	''' list, so only one target is normally selected. The three branches cover choosing Fists,
	''' which returns the held weapon to the pool; equipping from Fists, which takes the weapon from
	''' the pool; and swapping, which exchanges the two.
	''' </summary>
	Private Sub btn_Equip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Equip.Click
		Dim wasInRaidingParty As Boolean
		Dim equipTarget As Game.Person = Nothing
		If lb_People.SelectedItem IsNot Nothing Then
			equipTarget = lb_People.SelectedItem
			wasInRaidingParty = True
		ElseIf lb_PeopleInBuilding.SelectedItem IsNot Nothing Then
			equipTarget = lb_PeopleInBuilding.SelectedItem
			wasInRaidingParty = False
		End If
		If (cb_Weapons.SelectedItem IsNot Nothing) And (equipTarget IsNot Nothing) Then
			If cb_Weapons.SelectedItem.Name = "Fists" Then
				If equipTarget.Weapon.Name <> "Fists" Then
					Game.Weapons.Add(equipTarget.Weapon)
					equipTarget.Weapon = Game.Fists
				End If
			Else
				If equipTarget.Weapon.Name = "Fists" Then
					equipTarget.Weapon = cb_Weapons.SelectedItem
					Game.Weapons.Remove(cb_Weapons.SelectedItem)
				Else
					Dim tempWeapon As Game.WeaponType = equipTarget.Weapon
					equipTarget.Weapon = cb_Weapons.SelectedItem
					Game.Weapons.Remove(cb_Weapons.SelectedItem)
					Game.Weapons.Add(tempWeapon)
				End If
			End If
			' Swapping to another weapon or to fists returns the carried ammo to the pool, since
			' the load was sized by the old weapon's AmmoNeed.
			Game.Ammo += equipTarget.Ammo
			equipTarget.Ammo = 0
			RefreshPeople()
			RefreshWeapons()
			RefreshGeneralInfo()
			' The rebind cleared the selection, so the same person is reselected in the list they
			' came from.
			If wasInRaidingParty Then
				lb_People.SelectedItem = equipTarget
			Else
				lb_PeopleInBuilding.SelectedItem = equipTarget
			End If
		End If
	End Sub
	Private Sub btn_Unequip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Unequip.Click
		RemoveWeapon()
	End Sub
	Private Sub lb_People_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lb_People.DoubleClick
		AddSurvivorToBuilding()
	End Sub
	''' <summary>
	''' amount is a number of loads, and ammoNeed is amount times the weapon's AmmoNeed. Carried
	''' ammo goes back to the pool before the new load is taken. For example, with pool 4, carried 2
	''' and need 6, the check passes and the pool ends at 0 with 6 carried. amount 0 empties the
	''' person's ammo into the pool.
	''' </summary>
	Private Sub LoadAmmo(ByVal amount As Integer)
		Dim wasInRaidingParty As Boolean
		Dim loadTarget As Game.Person = Nothing
		If lb_People.SelectedItem IsNot Nothing Then
			loadTarget = lb_People.SelectedItem
			wasInRaidingParty = True
		ElseIf lb_PeopleInBuilding.SelectedItem IsNot Nothing Then
			loadTarget = lb_PeopleInBuilding.SelectedItem
			wasInRaidingParty = False
		End If
		If loadTarget IsNot Nothing Then
			With loadTarget
				Dim ammoNeed As Integer
				ammoNeed = amount * .Weapon.AmmoNeed
                ' Melee weapons never carry a load and get no warning message.
                If (Game.Ammo + loadTarget.Ammo >= ammoNeed) And Not .Weapon.IsMelee = True Then
                    Game.Ammo += .Ammo
                    Game.Ammo -= ammoNeed
                    .Ammo = ammoNeed
                    RefreshPeople()
                ElseIf Not .Weapon.IsMelee = True Then
                    MsgBox("Insufficient ammo to perform a loadout.")
                End If
            End With
            RefreshGeneralInfo()
            If wasInRaidingParty Then
                lb_People.SelectedItem = loadTarget
            Else
                lb_PeopleInBuilding.SelectedItem = loadTarget
            End If
        End If
	End Sub
	''' <summary>
	''' Searches the pool by name in fixed priority: Shotgun, Rifle, Pistol, Machete, Baseball bat.
	''' Each loop overwrites bestWeapon on every item, so bestWeapon is meaningful only once
	''' successfulReplacement is True.
	''' </summary>
	Private Sub GiveBestWeapon()
		Dim wasInRaidingParty As Boolean
		Dim loadTarget As Game.Person = Nothing
		If lb_People.SelectedItem IsNot Nothing Then
			loadTarget = lb_People.SelectedItem
			wasInRaidingParty = True
		ElseIf lb_PeopleInBuilding.SelectedItem IsNot Nothing Then
			loadTarget = lb_PeopleInBuilding.SelectedItem
			wasInRaidingParty = False
		End If
		If loadTarget Is Nothing Then
			Exit Sub
		End If
		With loadTarget
			Dim bestWeapon As Game.WeaponType = Game.Fists
			Dim successfulReplacement As Boolean = False
			For Each thing In Game.Weapons
				bestWeapon = thing
				If thing.Name = "Shotgun" Then
					successfulReplacement = True
					Exit For
				End If
			Next
			If successfulReplacement = False Then
				For Each thing In Game.Weapons
					bestWeapon = thing
					If thing.Name = "Rifle" Then
						successfulReplacement = True
						Exit For
					End If
				Next
			End If
			If successfulReplacement = False Then
				For Each thing In Game.Weapons
					bestWeapon = thing
					If thing.Name = "Pistol" Then
						successfulReplacement = True
						Exit For
					End If
				Next
			End If
			If successfulReplacement = False Then
				For Each thing In Game.Weapons
					bestWeapon = thing
					If thing.Name = "Machete" Then
						successfulReplacement = True
						Exit For
					End If
				Next
			End If
			If successfulReplacement = False Then
				For Each thing In Game.Weapons
					bestWeapon = thing
					If thing.Name = "Baseball bat" Then
						successfulReplacement = True
						Exit For
					End If
				Next
			End If
			' A held weapon other than Fists goes back to the pool with its ammo, so the new
			' weapon starts unloaded. The chosen weapon is used even if it ranks below the one
			' currently held.
			If successfulReplacement = True Then
				If .Weapon.Name <> "Fists" Then
					Game.Weapons.Add(.Weapon)
					Game.Ammo += .Ammo
					.Ammo = 0
				End If
				.Weapon = bestWeapon
				Game.Weapons.Remove(bestWeapon)
				RefreshPeople()
				RefreshWeapons()
				RefreshGeneralInfo()
			End If
		End With
		If wasInRaidingParty Then
			lb_People.SelectedItem = loadTarget
		Else
			lb_PeopleInBuilding.SelectedItem = loadTarget
		End If
	End Sub
	''' <summary>
	''' Keyboard shortcuts for the raiding list: 1 to 3 load that many rounds of ammo, 0 empties,
	''' Shift gives the best weapon, Ctrl unequips and the tilde key heals.
	''' </summary>
	Private Sub lb_People_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lb_People.KeyDown
		Select Case e.KeyCode
			Case Keys.D1
				LoadAmmo(1)
			Case Keys.D2
				LoadAmmo(2)
			Case Keys.D3
				LoadAmmo(3)
			Case Keys.D0
				LoadAmmo(0)
			Case Keys.ShiftKey
				GiveBestWeapon()
			Case Keys.ControlKey
				RemoveWeapon()
			Case Keys.Oemtilde 'This will heal the person by 1
				DoHeal()
		End Select
	End Sub
	''' <summary>
	''' Returns any weapon other than Fists to the pool and always returns carried ammo. Both the
	''' item and the index are restored after the rebind, and the index decides where the selection
	''' ends up.
	''' </summary>
	Private Sub RemoveWeapon()
		Dim wasInRaidingParty As Boolean
		Dim previousIndex As Integer
		Dim removeTarget As Game.Person = Nothing
		If lb_People.SelectedItem IsNot Nothing Then
			removeTarget = lb_People.SelectedItem
			previousIndex = lb_People.SelectedIndex
			wasInRaidingParty = True
		ElseIf lb_PeopleInBuilding.SelectedItem IsNot Nothing Then
			removeTarget = lb_PeopleInBuilding.SelectedItem
			previousIndex = lb_PeopleInBuilding.SelectedIndex
			wasInRaidingParty = False
		End If
		If removeTarget IsNot Nothing Then
			With removeTarget
				If Not .Weapon.Name = "Fists" Then
					Dim tempWeapon As Game.WeaponType = .Weapon
					.Weapon = Game.Fists
					Game.Weapons.Add(tempWeapon)
				End If
				Game.Ammo += .Ammo
				.Ammo = 0
				RefreshPeople()
				RefreshWeapons()
				RefreshGeneralInfo()
			End With
			If wasInRaidingParty Then
				lb_People.SelectedItem = removeTarget
				lb_People.SelectedIndex = previousIndex
			Else
				lb_PeopleInBuilding.SelectedItem = removeTarget
				lb_PeopleInBuilding.SelectedIndex = previousIndex
			End If
		End If
	End Sub
	''' <summary>
	''' Clearing the building list's selection keeps one target at a time for the action methods.
	''' Treat is disabled when the status contains "Healthy", which means zero wounds, even if other
	''' flags follow.
	''' </summary>
	Private Sub lb_People_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lb_People.SelectedIndexChanged
		If lb_People.SelectedItem IsNot Nothing Then
			lb_PeopleInBuilding.SelectedIndex = -1
			lbl_PersonName.Text = lb_People.SelectedItem.Name
			lbl_Status.Text = "Status: " & TranslateStatus(lb_People.SelectedItem)
			btn_Treat.Enabled = Not TranslateStatus(lb_People.SelectedItem).Contains("Healthy")
		Else
			lbl_Status.Text = "Status: N/A"
			lbl_PersonName.Text = "Select a survivor"
			btn_Treat.Enabled = False
		End If
	End Sub
	''' <summary>
	''' Builds the status text from the wound count plus flags. For example, Wounds 1 with Starved
	''' and Tired gives "Injured, Thirsty, Tired". More than 2 wounds reads "Deathly" for a
	''' Promo_Lucky survivor and "Dead" for anyone else.
	''' </summary>
	Private Function TranslateStatus(ByVal Peep As Game.Person) As String
		Dim getStr As String = ""
		With Peep
			Select Case Peep.Wounds
				Case 0
					getStr = "Healthy"
				Case 1
					getStr = "Injured"
				Case 2
					getStr = "Maimed"
				Case Is > 2
					If Peep.Promo_Lucky Then
						getStr = "Deathly"
					Else
						getStr = "Dead"
					End If
			End Select
			If Peep.Starved Then
				getStr &= ", Thirsty"
			End If
			If Peep.Tired Then
				getStr &= ", Tired"
			End If
			If Peep.Infected Then
				getStr &= ", Fevered"
			End If
		End With
		Return getStr
	End Function
	''' <summary>
	''' A survivor drinks when the four-hour counter reaches 4, or every hour while Starved. Each
	''' drink costs 1 water and clears Starved. The result is True only when a drink was due and no
	''' water was left, which also marks the survivor Starved.
	''' </summary>
	Private Function DrinkWater(ByVal peep As Game.Person) As Boolean
		If (Game.TimeToDrink = 4) Or peep.Starved Then
			If Game.Water > 0 Then
				peep.Starved = False
				Game.Water -= 1
				Return False
			Else
				peep.Starved = True
				Return True
			End If
		Else
			Return False
		End If
	End Function

	''' <summary>
	''' Gives every survivor, outside or in a building, 1 experience and a drink check, then checks
	''' promotion. TimeToDrink counts 1, 2, 3, 4 across hours and resets after the fourth, so drinks
	''' fall every fourth hour. Game.OutOfWater is reassigned for each survivor and keeps the last
	''' call's result.
	''' </summary>
	Private Sub DoSurvivorsEvents()
		Game.TimeToDrink += 1
		For Each survivor In Game.Survivors
			survivor.Experience += 1
			Game.OutOfWater = DrinkWater(survivor)
			DoPromotion(survivor)
		Next
		For Each building As Control In pn_Property.Controls
			For Each survivor In DirectCast(building.Tag, Game.BuildingInfo).People
				survivor.Experience += 1
				Game.OutOfWater = DrinkWater(survivor)
				DoPromotion(survivor)
			Next
		Next
		If Game.TimeToDrink = 4 Then
			Game.TimeToDrink = 0
		End If
	End Sub
	''' <summary>
	''' The promotion dialog opens only when Experience equals the Seasoned, Veteran or Hardened
	''' value exactly. Experience rises by 1 per hour here, so each threshold is reached once. The
	''' dialog reads Game.SurvivorToPromote, which is cleared afterwards.
	''' </summary>
	Private Sub DoPromotion(ByVal Survivor As Game.Person)

		Select Case CType(Survivor.Experience, Game.SurvivorLevels)
			Case Game.SurvivorLevels.Seasoned, Game.SurvivorLevels.Veteran, Game.SurvivorLevels.Hardened
				Game.SurvivorToPromote = Survivor
				frmPromote.ShowDialog()
		End Select
		Game.SurvivorToPromote = Nothing

	End Sub

	''' <summary>
	''' Relaunches the application, so a new game starts from frmMain_Load.
	''' </summary>
	Sub StartNewGame()
		Application.Restart()
	End Sub
	''' <summary>
	''' Resets the pools, the building buttons and every Game counter to starting values, then
	''' rebuilds the property and lists the same way Load does.
	''' </summary>
	Sub StartNewGame2()
		Game.Survivors.Clear()
		Game.Weapons.Clear()
		For Each item As RadioButton In pn_Property.Controls
			item.Visible = False
			pn_Property.Controls.Remove(item)
			item.Dispose()
		Next
		Dim InitChurch As New RadioButton
		With InitChurch
			.Name = "House"
			.Width = 80
			.Height = 72
			.Left = 168
			.Top = 184
			.Show()
		End With
		pn_Property.Controls.Add(InitChurch)
		Game.SurvivorsLost = 0
		Game.ZombiesKilled = 0

		Game.GameWin = False
		Game.GameLose = False
		Game.Water = 22
		Game.Supplies = 10
		Game.Ammo = 3
		Game.Medicine = 2
		Game.NightAssaultSuccess = False
		Game.RaidEveryHour = True
		Game.TimeToDrink = 0
		Game.TimeToRestock = 0
		Game.OutOfWater = False
		Game.RaidPriority_Survivors = 1
		Game.RaidPriority_Weapons = 2
		Game.RaidPriority_AmmoSupplies = 3
		Game.RaidPriority_MedicineWater = 4
		Game.HoursLeft = 72
		Game.ZombiesKilled = 0
		Game.SurvivorsLost = 0
		Game.SurvivorsTurned = 0
		Game.ZombieMass = 0
		GenerateProperty()
		RefreshSurvivorsList()
		RefreshGeneralInfo()
		DoDateTime()
		InitChurch.Select()
		RefreshWeaponList()
	End Sub
	''' <summary>
	''' If raiding is scheduled in daylight but the party is empty, the player can proceed with
	''' raiding turned off for this hour only. It is set back to True after the events dialog.
	''' </summary>
	Private Sub btn_NextHour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_NextHour.Click
		If (Game.Survivors.Count = 0) And Game.RaidEveryHour = True And Not Game.IsNight Then
			Dim message As DialogResult = MsgBox("You've organised a raiding schedule, but no one is in the raiding party." & vbNewLine & vbNewLine & "Are you sure you want to continue?", MsgBoxStyle.YesNo)
			Select Case message
				Case DialogResult.Yes
					Game.RaidEveryHour = False
				Case Else
					Exit Sub
			End Select
		End If
		DoSurvivorsEvents()
		frmEvents.ShowDialog()
		Game.RaidEveryHour = True
		' True once any building is secured. The loop stops at the first one found.
		Dim anySafeBuildings As Boolean

		For Each item As Control In pn_Property.Controls
			anySafeBuildings = DirectCast(item.Tag, Game.BuildingInfo).Secured
			If anySafeBuildings Then
				Exit For
			End If
		Next
		' The game is lost with no survivors or no secured building, and won when HoursLeft
		' reaches 0. Production and refreshes run only if none of these applies.
		If Game.GetTotalSurvivors = 0 Then
			Game.GameLose = True
			frmWinLose.ShowDialog()
		ElseIf Not (anySafeBuildings) Then
			Game.GameLose = True
			frmWinLose.ShowDialog()
		ElseIf Game.HoursLeft = 0 Then
			Game.GameWin = True
			frmWinLose.ShowDialog()
		Else
			ProcessBuildingBonuses()
			DoSpecialBonuses()
			RefreshPeople()
			RefreshWeapons()
			RefreshBuildingInfo()
			RefreshGeneralInfo()
			UpdateWater()
		End If
		' The clock advances only while the game continues. The night and day messages fire on the
		' transition hours and recolour the hour label.
		If Not (Game.GameWin Or Game.GameLose) Then
			Game.GameTime = Game.GameTime.AddHours(1)
			DoDateTime()
			If Game.IsStartNight Then
				MsgBox("Night has fallen. It's too dark to raid. Survivors should hold up in buildings until dawn (6AM).")
				lbl_Hour.ForeColor = Color.Yellow
				lbl_Hour.BackColor = Color.DarkBlue
			ElseIf Game.IsStartDay Then
				MsgBox("The sun has risen. Survivors can once again raid for supplies.")
				lbl_Hour.ForeColor = Color.DarkBlue
				lbl_Hour.BackColor = Color.Yellow
			End If
            GC.Collect()
            Me.Focus()
        Else
            ' Game.DoNewGame, set in the win/lose dialog, chooses between a restart and an exit.
            If Game.DoNewGame Then
                StartNewGame()
            Else
                Application.Exit()
            End If
		End If
	End Sub
	''' <summary>
	''' Fires once, when six buildings are held. A random value from 0 to 3 raises one production
	''' bonus, and the flag stops it from repeating.
	''' </summary>
	Private Sub DoSpecialBonuses()
		If (Game.GetBuildingsHeld = 6) And Not Game.SpecialBonus_AllBuildingsHeld Then
			Dim result As Integer = Game.RND.Next(4)
			Dim extraText As String = ""
			Select Case result
				Case 0
					extraText = "The factory will produce more ammo."
					Game.BuildingBonus_Ammo += 1
				Case 1
					extraText = "The warehouse will produce more barricades."
					Game.BuildingBonus_Supplies += 1
				Case 2
					extraText = "The hospital will produce more medicines."
					Game.BuildingBonus_Medicine += 1
				Case 3
					extraText = "The store will produce more water."
					Game.BuildingBonus_Water += 1
			End Select
			MsgBox("The survivors have managed to secure all the buildings in town. As a reward: " & extraText, , "Bonus: All buildings secured!")
			Game.SpecialBonus_AllBuildingsHeld = True
		End If
	End Sub

	''' <summary>
	''' Each full block is one drink for every survivor. For example, 22 water with 4 survivors
	''' gives 5 royal-blue blocks and a light block for the remaining 2; the rest stay beige. A full
	''' 48th block turns light green.
	''' </summary>
	Private Sub UpdateWater()
		Dim fullBlocks As Integer = Game.Water \ Game.GetTotalSurvivors
		Dim extraBlock As Integer = Game.Water - (fullBlocks * Game.GetTotalSurvivors)
		For i = 1 To 48
			If i <= fullBlocks Then
				flp_Water.Controls.Find("WaterBlock" & i, True)(0).BackColor = Color.RoyalBlue
				If i = 48 Then
					flp_Water.Controls.Find("WaterBlock" & i, True)(0).BackColor = Color.LightGreen
				End If
			ElseIf (extraBlock > 0) And (i = fullBlocks + 1) Then
				flp_Water.Controls.Find("WaterBlock" & i, True)(0).BackColor = Color.LightSteelBlue
			Else
				flp_Water.Controls.Find("WaterBlock" & i, True)(0).BackColor = Color.Beige
			End If
		Next
		lbl_WaterSupply.Text = "Water: " & Game.Water & " litre(s)"
	End Sub
	''' <summary>
	''' Each block is 3 boxes. For example, 10 ammo gives 3 gold blocks and a yellow partial block.
	''' The 48th block turns light green when full.
	''' </summary>
	Private Sub UpdateAmmo()
		Dim fullBlocksAmmo As Integer = Game.Ammo \ 3
		Dim extraBlockAmmo As Integer = Game.Ammo - (fullBlocksAmmo * 3)
		For i = 1 To 48
			If i <= fullBlocksAmmo Then
				flp_Ammo.Controls.Find("AmmoBlock" & i, True)(0).BackColor = Color.Gold
				If i = 48 Then
					flp_Ammo.Controls.Find("AmmoBlock" & i, True)(0).BackColor = Color.LightGreen
				End If
			ElseIf (extraBlockAmmo > 0) And (i = fullBlocksAmmo + 1) Then
				flp_Ammo.Controls.Find("AmmoBlock" & i, True)(0).BackColor = Color.Yellow
			Else
				flp_Ammo.Controls.Find("AmmoBlock" & i, True)(0).BackColor = Color.Beige
			End If
		Next
        lbl_AmmoSupply.Text = "Ammo: " & Game.Ammo & " box(es)"
    End Sub
    ''' <summary>
    ''' Each block is 2 kits across 32 blocks. For example, 5 medicine gives 2 red blocks and a pink
    ''' partial block.
    ''' </summary>
    Private Sub UpdateMeds()
        Dim fullBlocksMeds As Integer = Game.Medicine \ 2
        Dim extraBlockMeds As Integer = Game.Medicine - (fullBlocksMeds * 2)
        For i = 1 To 32
            If i <= fullBlocksMeds Then
                flp_Meds.Controls.Find("MedsBlock" & i, True)(0).BackColor = Color.Red
                If i = 32 Then
                    flp_Meds.Controls.Find("MedsBlock" & i, True)(0).BackColor = Color.LightGreen
                End If
            ElseIf (extraBlockMeds > 0) And (i = fullBlocksMeds + 1) Then
                flp_Meds.Controls.Find("MedsBlock" & i, True)(0).BackColor = Color.Pink
            Else
                flp_Meds.Controls.Find("MedsBlock" & i, True)(0).BackColor = Color.Beige
            End If
        Next
        lbl_MedsSupply.Text = "Medicine: " & Game.Medicine & " kit(s)"
    End Sub

	''' <summary>
	''' Each block is 5 barricade pieces across 44 blocks. For example, 12 supplies gives 2 black
	''' blocks and a grey partial block.
	''' </summary>
	Private Sub UpdateSupplies()
		Dim fullBlocks As Integer = Game.Supplies \ 5
		Dim extraBlock As Integer = Game.Supplies - (fullBlocks * 5)
		For i = 1 To 44
			If i <= fullBlocks Then
				flp_Supplies.Controls.Find("SupplyBlock" & i, True)(0).BackColor = Color.Black
				If i = 44 Then
					flp_Supplies.Controls.Find("SupplyBlock" & i, True)(0).BackColor = Color.LightGreen
				End If
			ElseIf (extraBlock > 0) And (i = fullBlocks + 1) Then
				flp_Supplies.Controls.Find("SupplyBlock" & i, True)(0).BackColor = Color.Gray
			Else
				flp_Supplies.Controls.Find("SupplyBlock" & i, True)(0).BackColor = Color.Beige
			End If
		Next
        lbl_BarricadeSupply.Text = "Barricades: " & Game.Supplies & " piece(s)"
    End Sub

    ''' <summary>
    ''' The generated names "SupplyBlock1" to "SupplyBlock44" are what UpdateSupplies looks up with
    ''' Controls.Find, so the names and the count must match.
    ''' </summary>
    Private Sub InitialiseSupplies()
        For i = 1 To 44
            Dim supBlock As New Panel
            With supBlock
                .BackColor = Color.Black
                .Name = "SupplyBlock" & i
                .BorderStyle = BorderStyle.FixedSingle
                .Show()
                .Width = 7
                .Height = 13
            End With
            flp_Supplies.Controls.Add(supBlock)
        Next
        UpdateSupplies()
    End Sub

    ''' <summary>
    ''' Creates "MedsBlock1" to "MedsBlock32", the names and count UpdateMeds expects.
    ''' </summary>
    Private Sub InitialiseMeds()
        For i = 1 To 32
            Dim supBlock As New Panel
            With supBlock
                .BackColor = Color.Red
                .Name = "MedsBlock" & i
                .BorderStyle = BorderStyle.FixedSingle
                .Show()
                .Width = 7
                .Height = 7
            End With
            flp_Meds.Controls.Add(supBlock)
        Next
        UpdateMeds()
    End Sub

    ''' <summary>
    ''' Creates "AmmoBlock1" to "AmmoBlock48", the names and count UpdateAmmo expects.
    ''' </summary>
    Private Sub InitialiseAmmo()
		For i = 1 To 48
			Dim ammoBlock As New Panel
			With ammoBlock
				.BackColor = Color.Gold
				.Name = "AmmoBlock" & i
				.BorderStyle = BorderStyle.FixedSingle
				.Show()
				.Width = 7
				.Height = 13
			End With
			flp_Ammo.Controls.Add(ammoBlock)
		Next
		UpdateAmmo()
	End Sub
	''' <summary>
	''' Creates "WaterBlock1" to "WaterBlock48", the names and count UpdateWater expects.
	''' </summary>
	Private Sub InitialiseWater()
		For i = 1 To 48
			Dim supBlock As New Panel
			With supBlock
				.BackColor = Color.Lavender
				.Name = "WaterBlock" & i
				.BorderStyle = BorderStyle.FixedSingle
				.Show()
				.Width = 7
				.Height = 13
			End With
			flp_Water.Controls.Add(supBlock)
		Next
		UpdateWater()
	End Sub

	Private Sub DoDateTime()
        lbl_DateTime.Text = Game.GameTime.ToString("MMMM d")
        ' The % prefix lets a lone "h" act as a custom format specifier, giving text such as
        ' "6:00AM".
        lbl_Hour.Text = Game.GameTime.ToString("%h:mmtt")
		lbl_HoursLeft.Text = Game.HoursLeft & " hours left"
	End Sub

	''' <summary>
	''' Each hour, every secured building adds its bonus to the matching pool. A secured Church
	''' flips OddTurn every hour, and an unsecured one holds it False. The match is by exact
	''' building name.
	''' </summary>
	Private Sub ProcessBuildingBonuses()
		For Each building As Control In pn_Property.Controls
			With DirectCast(building.Tag, Game.BuildingInfo)
				If .Secured Then
					Select Case .Name
						Case "Church"
							Game.OddTurn = Not Game.OddTurn
						Case "Factory"
							Game.Ammo += Game.BuildingBonus_Ammo
						Case "Hospital"
							Game.Medicine += Game.BuildingBonus_Medicine
						Case "Warehouse"
							Game.Supplies += Game.BuildingBonus_Supplies
						Case "Store"
							Game.Water += Game.BuildingBonus_Water
					End Select
				ElseIf .Secured = False Then
					If .Name = "Church" Then
						Game.OddTurn = False
					End If
				End If
			End With
		Next
	End Sub

	''' <summary>
	''' Each load button's Tag is converted late-bound to the load count passed to LoadAmmo.
	''' </summary>
	Private Sub btn_AmmoLoads_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_1Load.Click, btn_2Load.Click, btn_3Load.Click, btn_AmmoEmpty.Click
		LoadAmmo(sender.tag)
	End Sub

	Private Sub btn_Raid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Raid.Click
		frmRaid.ShowDialog()
	End Sub

	Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
		frmHelp.btn_Done.Text = "Return to game"
		frmHelp.ShowDialog()
    End Sub

    ''' <summary>
    ''' The same shortcuts as the raiding list, acting on the selected occupant.
    ''' </summary>
    Private Sub lb_PeopleInBuilding_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lb_PeopleInBuilding.KeyDown
        Select Case e.KeyCode
            Case Keys.D1
                LoadAmmo(1)
            Case Keys.D2
                LoadAmmo(2)
            Case Keys.D3
                LoadAmmo(3)
            Case Keys.D0
                LoadAmmo(0)
            Case Keys.ShiftKey
                GiveBestWeapon()
            Case Keys.ControlKey
                RemoveWeapon()
            Case Keys.Oemtilde 'This will heal the person by 1
                DoHeal()
        End Select
    End Sub

    Private Sub lb_PeopleInBuilding_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lb_PeopleInBuilding.MouseDoubleClick
        MoveSurvivorOutside()
    End Sub

    Private Sub lb_PeopleInBuilding_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lb_PeopleInBuilding.SelectedIndexChanged
        If lb_PeopleInBuilding.SelectedItem IsNot Nothing Then
            lb_People.SelectedIndex = -1
            lbl_PersonName.Text = lb_PeopleInBuilding.SelectedItem.Name
            lbl_Status.Text = "Status: " & TranslateStatus(lb_PeopleInBuilding.SelectedItem)
            btn_Treat.Enabled = Not TranslateStatus(lb_PeopleInBuilding.SelectedItem).Contains("Healthy")
        Else
            lbl_Status.Text = "Status: N/A"
            lbl_PersonName.Text = "Select a survivor"
            btn_Treat.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Occupants are copied out before Clear, because changing a list while For Each walks it
    ''' throws.
    ''' </summary>
    Private Sub btn_AllOutside_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_AllOutside.Click
        For Each building As Control In pn_Property.Controls
            Dim bInfo As Game.BuildingInfo = building.Tag
            For Each peep In bInfo.People
                Game.Survivors.Add(peep)
            Next
            bInfo.People.Clear()
        Next
        RefreshBuildingInfo()
        RefreshPeople()
    End Sub

    ''' <summary>
    ''' Barricading costs 5 supplies and needs a secured building, and the level is capped at 25.
    ''' Near the cap only the difference is charged. For example, a level of 22 uses 3 supplies and
    ''' becomes 25.
    ''' </summary>
    Private Sub btn_Reinforce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Reinforce.Click
        If Game.Supplies < 5 Then
            MsgBox("Insufficient supplies to create a proper barracade.")
        Else
            If SelectedBuilding.Tag.Secured = False Then
                MsgBox("You need to secure the building before you can fortify it.")
            Else
                If SelectedBuilding Is Nothing Then
                    Exit Sub
                Else
                    Dim bInfo As Game.BuildingInfo = SelectedBuilding.Tag
                    If (bInfo.Reinforcement + 5) <= 25 Then
                        bInfo.Reinforcement += 5
                        Game.Supplies -= 5
                    Else
                        Dim amountUsed As Integer = 25 - bInfo.Reinforcement
                        bInfo.Reinforcement = 25
                        Game.Supplies -= amountUsed
                    End If
                    RefreshBuildingInfo()
                    RefreshGeneralInfo()
                End If
            End If
        End If
	End Sub
	Private Sub btn_Treat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Treat.Click
		DoHeal()
	End Sub
	''' <summary>
	''' Medicine is checked before any target. Each treatment removes one wound for one kit, and a
	''' survivor with no wounds uses nothing. The lists are then rebound and the target is
	''' reselected.
	''' </summary>
	Private Sub DoHeal()
		Dim wasInRaidingParty As Boolean
		Dim healTarget As Game.Person = Nothing
		If Game.Medicine = 0 Then
			MsgBox("Insufficient medicine to provide treatment.")
			Return
		End If
		If lb_People.SelectedItem IsNot Nothing Then
			healTarget = lb_People.SelectedItem
			wasInRaidingParty = True
		ElseIf lb_PeopleInBuilding.SelectedItem IsNot Nothing Then
			healTarget = lb_PeopleInBuilding.SelectedItem
			wasInRaidingParty = False
		End If
		If healTarget IsNot Nothing Then
			If healTarget.Wounds > 0 Then
				healTarget.Wounds -= 1
				Game.Medicine -= 1
				lbl_Status.Text = "Status: " & TranslateStatus(healTarget)
				btn_Treat.Enabled = Not TranslateStatus(healTarget).Contains("Healthy")
			End If
		End If
		RefreshGeneralInfo()
		RefreshPeople()
		If wasInRaidingParty Then
			lb_People.SelectedItem = healTarget
		Else
			lb_PeopleInBuilding.SelectedItem = healTarget
		End If
	End Sub

    ''' <summary>
    ''' Sends keyboard focus that lands on the status label to the Equip button instead.
    ''' </summary>
    Private Sub lbl_Status_GotFocus(sender As System.Object, e As System.EventArgs) Handles lbl_Status.GotFocus
        btn_Equip.Focus()
    End Sub

    ''' <summary>
    ''' Removes the selected weapon from the pool for good. Fists is excluded so the unequip choice
    ''' remains.
    ''' </summary>
    Private Sub btn_Discard_Click(sender As System.Object, e As System.EventArgs) Handles btn_Discard.Click
		If cb_Weapons.SelectedItem IsNot Nothing And cb_Weapons.SelectedItem.Name <> "Fists" Then
			Game.Weapons.Remove(cb_Weapons.SelectedItem)
			RefreshWeapons()
		End If
	End Sub
End Class
