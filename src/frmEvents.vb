' Builds the list of events for one hour of play when the form loads, shows them in a list box,
' and lets the player resolve them one at a time. On load it adds queued attempts to secure
' buildings, a possible raid or assault on the outside group, zombie attacks on secured buildings,
' and plain notices, all to the shared Encounters list bound to lb_Encounters. Notices are copied
' into the results box and dropped. Other events open frmEncounter through the shared
' SelectedEncounter and then keep their resolved text. Once the list is empty the Done button is
' enabled, and closing lowers HoursLeft by one and raises ZombieMass by two.
Imports Zafehouse.Core.Game

Public Class frmEvents
    ''' <summary>
    ''' Every generator below adds to this list, so its order is the order shown: securing attempts,
    ''' then the raid, then attacks, then notices.
    ''' </summary>
    Dim Encounters As New List(Of EncounterItem)

    Private Sub frmEvents_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        KeepClientSize(Me)
        ' SecureBuildings must run first because it increments LastAttack on every building, and
        ' ZombieAttacks uses that value when it weights attack chances.
        Call SecureBuildings()
        Call RaidingParty()

        ' RND.Next(1, 100) returns 1 to 99, so a ZombieChance of 99 or more always triggers
        ' attacks and 0 or less never does.
        If RND.Next(1, 100) <= ZombieChance() Then Call ZombieAttacks()

        If OutOfWater = True Then
            Dim Encounter As New EncounterItem
            Dim zDescription As String
            zDescription = "You have run out of water. As such, some survivors are not properly hydrated." + vbCrLf
            Encounter.Description = zDescription
            Encounter.EventType = EventTypes.Informational
            Encounters.Add(Encounter)
        End If

        If HoursLeft = 2 Then
            Dim Encounter As New EncounterItem
            Dim zDescription As String
            zDescription = "Packs of hungry undead are gathering around town. You have less than an hour to prepare." + vbCrLf
            Encounter.Description = zDescription
            Encounter.EventType = EventTypes.Informational
            Encounters.Add(Encounter)
        End If

        If OddTurn = True Then
            Dim zPerson As Person = GenerateNewPerson()
            Survivors.Add(zPerson)
            Dim Encounter As New EncounterItem
            Dim zDescription As String
            zDescription = zPerson.Name + " has found their way to the safety of the Church and joined the survivors. " + vbCrLf
            Encounter.Description = zDescription
            Encounter.EventType = EventTypes.Informational
            Encounters.Add(Encounter)
        End If

        ' Clearing DataSource first forces the list box to rebind to the list.
        lb_Encounters.DataSource = Nothing
        lb_Encounters.DisplayMember = "GetDescription"
        lb_Encounters.DataSource = Encounters

        If lb_Encounters.Items.Count > 0 Then
            lb_Encounters.SelectedIndex = 0
        Else
            HoursLeft -= 1
            ZombieMass += 2
            Me.Close()
            frmMain.Focus()
        End If
    End Sub

    Private Sub RaidingParty()
        Dim zDescription As String = ""
        Dim Encounter As New EncounterItem
        Encounter.Building = New BuildingInfo
        ' The raid is built around the Survivors list rather than a building from the property
        ' panel.
        Encounter.Building.People = Survivors

        ' Night takes priority, so in the final hour at night only the 45-in-99 roll can produce
        ' an assault. An empty group produces nothing in any branch.
        If IsNight() Then
            If RND.Next(1, 100) <= 45 And Encounter.Building.People.Count > 0 Then
                zDescription = "Zombies have attacked a group of survivors outside during the night."
                Encounter.EventType = EventTypes.NightAssault
            End If
        ElseIf FinalHour() And Encounter.Building.People.Count > 0 Then
            zDescription = "In a final display of frenzied hunger, a horde of zombies has attacked the raiding party."
            Encounter.EventType = EventTypes.NightAssault
        ElseIf RaidEveryHour And Encounter.Building.People.Count > 0 Then
            zDescription = "The raiding party has ventured out for supplies."
            Encounter.EventType = EventTypes.Raid
        End If

        ' An empty description means no branch fired, so nothing is added.
        If zDescription.Length > 0 Then
            Encounter.Description = zDescription
            Encounters.Add(Encounter)
        End If
    End Sub

    Private Sub btn_Done_Click(sender As System.Object, e As System.EventArgs) Handles btn_Done.Click
        HoursLeft -= 1
        ZombieMass += 2
        ' Clears the assault flag so it does not carry into the next hour.
        NightAssaultSuccess = False
        Me.Close()
        Me.Dispose()
        frmMain.Focus()
    End Sub

    Private Sub ZombieAttacks()
        Dim Buildings As New List(Of BuildingInfo)
        Dim zDescription As String
        Dim I As Integer
        ' For example, a ZombieParty of 12 gives 2.4, which rounds to 2 attacks, and 13 gives 2.6,
        ' which rounds to 3.
        Dim Max As Integer = Math.Round(ZombieParty() / 5, 0)

        If FinalHour() Then
            Max = 6
        End If

        zDescription = ""

        ' Each control on pn_Property is expected to carry a BuildingInfo in its Tag.
        For Each C As Control In frmMain.pn_Property.Controls
            Dim B As BuildingInfo = CType(C.Tag, BuildingInfo)
            If B.Secured = True Then
                'If people are inside this produces a higher chance
                B.AttackChance = RND.Next(1, 5) + (B.LastAttack * 3) + (B.People.Count * 2)
                Buildings.Add(B)
            End If
        Next

        Buildings = SortHighestChance(Buildings)

        ' Leaving here prevents indexing Buildings(0) when no building is secured.
        If Buildings.Count = 0 Then Exit Sub

        ' If Max rounds to 0, the loop body never runs. The exit below stops early when Max
        ' exceeds the count, so a Max of 6 with 4 secured buildings gives 4 attacks.
        For I = 0 To Max - 1
            Dim Encounter As New EncounterItem
            zDescription = "The " + Buildings(I).Name + " is under attack by a group of zombies."
            ' Resetting the counter lowers this building's weight in the next hour's attack draw.
            Buildings(I).LastAttack = 0
            Encounter.Description = zDescription
            Encounter.EventType = EventTypes.DefendBuilding
            Encounter.Building = Buildings(I)
            Encounters.Add(Encounter)
            If I = Buildings.Count - 1 Then Exit For
        Next
    End Sub

    ''' <summary>
    ''' Sorts the passed list in place by descending AttackChance using pairwise swaps, and returns
    ''' the same list.
    ''' </summary>
    Private Function SortHighestChance(ByVal Buildings As List(Of BuildingInfo)) As List(Of BuildingInfo)
        Dim I As Integer
        Dim J As Integer
        Dim zBuilding As BuildingInfo

        For I = 0 To Buildings.Count - 1
            For J = I + 1 To Buildings.Count - 1
                If Buildings(I).AttackChance < Buildings(J).AttackChance Then
                    zBuilding = Buildings(I)
                    Buildings(I) = Buildings(J)
                    Buildings(J) = zBuilding
                End If
            Next
        Next

        Return Buildings
    End Function

    Private Sub SecureBuildings()
        Dim zDescription As String = ""

        For Each C As Control In frmMain.pn_Property.Controls
            zDescription = ""
            Dim B As BuildingInfo = CType(C.Tag, BuildingInfo)
            ' Counts hours since the last attack for every building, whether secured or not.
            B.LastAttack += 1
            ' Only unsecured buildings with someone inside produce a SecureZone event.
            If B.Secured = False And B.People.Count > 0 Then
                zDescription = "The survivors"
                If B.People.Count = 1 Then
                    zDescription += " are attempting to secure the " + B.Name + "."
                Else
                    zDescription += " are attempting to secure the " + B.Name + "."
                End If
            End If

            If zDescription.Length > 0 Then
                Dim Encounter As New EncounterItem
                Encounter.Description = zDescription
                Encounter.EventType = EventTypes.SecureZone
                Encounter.Building = B
                Encounters.Add(Encounter)
            End If
        Next
    End Sub

    Private Sub btn_PlayEncounter_Click(sender As System.Object, e As System.EventArgs) Handles btn_PlayEncounter.Click
        If lb_Encounters.SelectedItem IsNot Nothing Then
            ' Notices need no dialog; they are only appended to the results and removed.
            If lb_Encounters.SelectedItem.Eventtype = EventTypes.Informational Then
                SelectedEncounter = CType(lb_Encounters.SelectedItem, EncounterItem)
                tb_Results.Text += SelectedEncounter.Description
                Encounters.Remove(SelectedEncounter)
                SelectedEncounter = Nothing
                lb_Encounters.DataSource = Nothing
                ' A fresh BindingContext drops the list box's cached position so the shortened
                ' list displays after rebinding.
                lb_Encounters.BindingContext = New BindingContext
                lb_Encounters.DisplayMember = "GetDescription"
                lb_Encounters.DataSource = Encounters
            Else
                If lb_Encounters.SelectedItem.Played = False Then
                    SelectedEncounter = CType(lb_Encounters.SelectedItem, EncounterItem)
                    ' The modal dialog works on the shared SelectedEncounter, and its
                    ' ResolvedDescription then replaces the listed text.
                    frmEncounter.ShowDialog()
                    SelectedEncounter.Played = True
                    SelectedEncounter.Description = SelectedEncounter.ResolvedDescription
                    tb_Results.Text += SelectedEncounter.Description + vbCrLf
                    Encounters.Remove(SelectedEncounter)
                    SelectedEncounter = Nothing
                    lb_Encounters.DataSource = Nothing
                    lb_Encounters.BindingContext = New BindingContext
                    lb_Encounters.DisplayMember = "GetDescription"
                    lb_Encounters.DataSource = Encounters
                Else
                    MsgBox("This encounter has already been resolved.", MsgBoxStyle.OkOnly)
                End If
            End If
        End If



        ' Done is enabled only after every event has been removed from the list.
        If Encounters.Count = 0 Then
            btn_PlayEncounter.Enabled = False
            btn_Done.Enabled = True
            btn_Done.Focus()
        End If
        Me.Focus()
    End Sub
End Class
