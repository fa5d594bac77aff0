Namespace Core
    ' The game's state, types and rules that every form reads. game.vb holds the tallies and the score.
    Partial Public Module Game
        Public Const Version As String = "1.8"

        ' The five generated buildings, 1-based; with the Church they make the six of the town.
        Public Const Buildings As Integer = 5
        Public ReadOnly BuildingNames As String() = {"", "Factory", "Hospital", "Warehouse", "Store", "Mansion"}

        ' A raid reward's rank (1 to 4) maps to an inclusive range of the 1-99 roll: column 0 is the
        ' low end and column 1 the high end. Rank 1 has the widest range.
        Public ReadOnly Priorities As Integer(,) = {{0, 0}, {1, 40}, {41, 70}, {71, 90}, {91, 99}}

        ' DoCombat lowers this bite threshold by up to 40, so it stays above 40.
        Public Const MeleeBiteChance As Integer = 50
        Public Const MeleeInfectionRisk As Integer = 25
        Public Const ZombieMassMinimum As Integer = 0

        ' What one raid find brings in.
        Public Const RaidBonus_Ammo As Integer = 3
        Public Const RaidBonus_Supplies As Integer = 5
        Public Const RaidBonus_Water As Integer = 4
        Public Const RaidBonus_Medicine As Integer = 1

        Private ReadOnly FirstNames As String() = {"Adam", "Beth", "Carl", "Dana", "Eric", "Fiona", "Greg", "Holly", "Ivan", "Jane", "Kurt", "Lucy", "Mike", "Nina", "Owen", "Paula", "Rick", "Sara", "Tom", "Vera"}
        Private ReadOnly LastNames As String() = {"Baker", "Cole", "Dunn", "Ellis", "Ford", "Grant", "Hale", "Irwin", "Jones", "Kemp", "Lane", "Moore", "Nash", "Price", "Reid", "Stone", "Todd", "Wells"}

        Public RND As New Random
        Public Survivors As New List(Of Person)
        Public Weapons As New List(Of WeaponType)
        Public Ammo As Integer
        Public Water As Integer
        Public Medicine As Integer
        Public Supplies As Integer
        Public Property ZombiesKilled As Integer
        Public SurvivorsLost As Integer
        Public SurvivorsTurned As Integer
        Public ZombieMass As Integer
        Public HoursLeft As Integer
        Public TimeToDrink As Integer
        Public TimeToRestock As Integer
        Public GameWin As Boolean
        Public GameLose As Boolean
        Public DoNewGame As Boolean
        Public RaidEveryHour As Boolean
        Public OddTurn As Boolean
        Public OutOfWater As Boolean
        Public NightAssaultSuccess As Boolean
        Public SpecialBonus_AllBuildingsHeld As Boolean
        Public RaidPriority_Survivors As Integer
        Public RaidPriority_Weapons As Integer
        Public RaidPriority_AmmoSupplies As Integer
        Public RaidPriority_MedicineWater As Integer
        ' What a secured building adds each hour.
        Public BuildingBonus_Ammo As Integer
        Public BuildingBonus_Supplies As Integer
        Public BuildingBonus_Water As Integer
        Public BuildingBonus_Medicine As Integer
        Public GameTime As Date
        Public SelectedEncounter As EncounterItem
        Public SurvivorToPromote As Person

        Public Class Person
            Public Name As String
            Public Weapon As WeaponType
            Public Ammo As Integer
            Public Wounds As Integer
            Public Experience As Integer
            Public Starved As Boolean
            Public Tired As Boolean
            Public Infected As Boolean
            Public Dead As Boolean
            Public Promo_Lucky As Boolean
            Public Promo_SharpEye As Boolean
            Public Promo_Home As Boolean
            Public Promo_Grizzled As Boolean
            Public Promo_Conserve As Boolean
            Public Promo_SteadyHand As Boolean

            ' The survivor's line in the lists: name, weapon, its load and any wounds.
            Public ReadOnly Property GetListState As String
                Get
                    Dim state As String = Name & " - " & Weapon.Name
                    If Not Weapon.IsMelee Then
                        state &= " (" & Ammo & " ammo)"
                    End If
                    If Wounds > 0 Then
                        state &= " [" & Wounds & " wound(s)]"
                    End If
                    Return state
                End Get
            End Property
        End Class

        Public Class WeaponType
            Public Name As String
            ' Ammo that one load takes from the pool and one fight spends; none for melee weapons.
            Public AmmoNeed As Integer
            ' Points a hit deals; a zombie falls at 6.
            Public Damage As Integer

            Public ReadOnly Property IsMelee As Boolean
                Get
                    Return AmmoNeed = 0
                End Get
            End Property

            Public ReadOnly Property GetName As String
                Get
                    Return Name
                End Get
            End Property
        End Class

        Public Class BuildingInfo
            Public Name As String
            Public Size As Integer
            Public AttackChance As Integer
            Public Reinforcement As Integer
            Public Secured As Boolean
            Public Overrun As Boolean
            Public LastAttack As Integer
            Public People As List(Of Person)
        End Class

        Public Class EncounterItem
            Public Description As String
            Public ResolvedDescription As String
            Public EventType As EventTypes
            Public Building As BuildingInfo
            Public Played As Boolean
            Public Failed As Boolean
            Public DeadPeople As New List(Of Person)

            Public ReadOnly Property GetDescription As String
                Get
                    Return Description
                End Get
            End Property
        End Class

        Public Enum EventTypes
            Informational
            NightAssault
            Raid
            DefendBuilding
            SecureZone
        End Enum

        ' Experience at which a survivor is promoted.
        Public Enum SurvivorLevels
            Seasoned = 8
            Veteran = 16
            Hardened = 24
        End Enum

        Public Function Fists() As WeaponType
            Return NewWeapon("Fists", 0, 2)
        End Function

        Public Function Bat() As WeaponType
            Return NewWeapon("Baseball bat", 0, 3)
        End Function

        Public Function Machete() As WeaponType
            Return NewWeapon("Machete", 0, 4)
        End Function

        Public Function Pistol() As WeaponType
            Return NewWeapon("Pistol", 1, 4)
        End Function

        Public Function Rifle() As WeaponType
            Return NewWeapon("Rifle", 2, 5)
        End Function

        Public Function Shotgun() As WeaponType
            Return NewWeapon("Shotgun", 3, 6)
        End Function

        Private Function NewWeapon(ByVal name As String, ByVal ammoNeed As Integer, ByVal damage As Integer) As WeaponType
            Dim weapon As New WeaponType
            weapon.Name = name
            weapon.AmmoNeed = ammoNeed
            weapon.Damage = damage
            Return weapon
        End Function

        ' Sets up a new game: the supplies, the counters, the raid ranking and the clock at 6:00AM.
        Public Sub Initialise()
            Survivors = New List(Of Person)
            Weapons = New List(Of WeaponType)
            Water = 22
            Supplies = 10
            Ammo = 3
            Medicine = 2
            ZombiesKilled = 0
            SurvivorsLost = 0
            SurvivorsTurned = 0
            ZombieMass = 0
            HoursLeft = 72
            TimeToDrink = 0
            TimeToRestock = 0
            GameWin = False
            GameLose = False
            DoNewGame = False
            RaidEveryHour = True
            OddTurn = False
            OutOfWater = False
            NightAssaultSuccess = False
            SpecialBonus_AllBuildingsHeld = False
            RaidPriority_Survivors = 1
            RaidPriority_Weapons = 2
            RaidPriority_AmmoSupplies = 3
            RaidPriority_MedicineWater = 4
            BuildingBonus_Ammo = 1
            BuildingBonus_Supplies = 1
            BuildingBonus_Water = 1
            BuildingBonus_Medicine = 1
            GameTime = Date.Today.AddHours(6)
            SelectedEncounter = Nothing
            SurvivorToPromote = Nothing
        End Sub

        Public Function GenerateNewPerson() As Person
            Dim newPerson As New Person
            newPerson.Name = FirstNames(RND.Next(FirstNames.Length)) & " " & LastNames(RND.Next(LastNames.Length))
            newPerson.Weapon = Fists()
            Return newPerson
        End Function

        ' Night runs from 8PM until dawn at 6AM.
        Public Function IsNight() As Boolean
            Return GameTime.Hour >= 20 Or GameTime.Hour < 6
        End Function

        Public Function IsStartNight() As Boolean
            Return GameTime.Hour = 20
        End Function

        Public Function IsStartDay() As Boolean
            Return GameTime.Hour = 6
        End Function

        ' The last hour, after the warning given with two hours left.
        Public Function FinalHour() As Boolean
            Return HoursLeft = 1
        End Function

        ' The percentage chance of meeting zombies, growing with the zombie mass.
        Public Function ZombieChance() As Integer
            Return 20 + ZombieMass
        End Function

        ' The size of a group of zombies, growing with the zombie mass.
        Public Function ZombieParty() As Integer
            Return RND.Next(2, 5) + ZombieMass \ 5
        End Function
    End Module
End Namespace
