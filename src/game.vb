Namespace Core
Module Game
    ' Simple function to tally all survivors, both inside and outside.
    ' @return The total number of survivors.
    Public Function GetTotalSurvivors() As Integer
        ' Start with just those outside.
        Dim totalSurvivors As Integer = Core.Game.Survivors.Count()

        ' Add those inside.
        For Each ctrl As Control In frmMain.pn_Property.Controls()
            ' Every control on pn_Property must carry a BuildingInfo in its Tag. Any other Tag
            ' type makes DirectCast throw, and an empty Tag fails on People.
            Dim building As Core.Game.BuildingInfo = DirectCast(ctrl.Tag, Core.Game.BuildingInfo)
            totalSurvivors += building.People.Count()
        Next

        Return totalSurvivors
    End Function

    ' Get the total experience of all the survivors with us.
    ' @return The total experience of all the survivors.
    Public Function GetSurvivorHours() As Integer
        Dim totalExp As Integer = 0

        ' Tally those outside.
        For Each person In Core.Game.Survivors
            totalExp += person.Experience
        Next

        ' Tally those inside.
        For Each ctrl As Control In frmMain.pn_Property.Controls()
            Dim building As Core.Game.BuildingInfo = DirectCast(ctrl.Tag, Core.Game.BuildingInfo)
            For Each person In building.People
                totalExp += person.Experience
            Next
        Next

        Return totalExp
    End Function

    ' Count the number of infected survivors.
    ' @return The number of infected survivors.
    Public Function GetSurvivorsInfected() As Integer
        Dim totalInfected As Integer = 0

        ' Count those outside.
        For Each person In Core.Game.Survivors
            If person.Infected Then
                totalInfected += 1
            End If
        Next

        ' Count those inside.
        For Each ctrl As Control In frmMain.pn_Property.Controls
            Dim building As Core.Game.BuildingInfo = DirectCast(ctrl.Tag, Core.Game.BuildingInfo)
            For Each person In building.People
                If person.Infected Then
                    totalInfected += 1
                End If
            Next
        Next

        Return totalInfected
    End Function

    ' Determine how many buildings we're holding onto.
    ' @return The number of held buildings.
    Public Function GetBuildingsHeld() As Integer
        Dim totalBuildings As Integer = 0

        For Each ctrl As Control In frmMain.pn_Property.Controls()
            Dim building As Core.Game.BuildingInfo = DirectCast(ctrl.Tag, Core.Game.BuildingInfo)
            If building.Secured Then
                totalBuildings += 1
            End If
        Next

        Return totalBuildings
    End Function

    ' Simple function to turn a list of people into a comma-separated list of names.
    ' @param Peeps The list of people.
    ' @return A list of names as a string.
    Public Function GetPeopleAsString(ByVal Peeps As List(Of Core.Game.Person)) As String
        Dim counter As Integer = 1
        Dim peepStr As String = ""

        ' Names are joined so the last two share "and": A, B, C gives "A, B and C". One name gives
        ' "A" and an empty list gives "".
        For Each peep In Peeps
            Dim peepName As String = peep.Name
            If counter = Peeps.Count() Then
                peepStr &= peepName
            ElseIf counter = Peeps.Count() - 1 Then
                peepStr &= peepName & " and "
            Else
                peepStr &= peepName & ", "
            End If
            counter += 1
        Next

        Return peepStr
    End Function

    ' Calculate the user's score based on a multitude of surrounding factors.
    ' @return The final score.
    Public Function CalculateScore() As Integer
        Dim score As Integer = 0

        ' Example: 3 survivors, 2 buildings, 40 hours, 10 kills, 1 lost, 0 turned and 1 infected
        ' give 150 + 200 + 80 + 10 - 25 - 0 - 5 = 410.
        score += GetTotalSurvivors() * 50
        score += GetBuildingsHeld() * 100
        score += GetSurvivorHours() * 2
        score += Core.Game.ZombiesKilled()
        score -= Core.Game.SurvivorsLost * 25
        score -= Core.Game.SurvivorsTurned * 35
        ' Infected survivors are also in the survivor total, so each one nets 45. The score can
        ' fall below zero.
        score -= GetSurvivorsInfected() * 5

        Return score
    End Function
End Module
End Namespace
