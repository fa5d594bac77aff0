''' <summary>
''' Lets the player rank four raid rewards, writing each rank into Core.Game as its button is
''' clicked. Each button tagged "btn" takes the current Priority, shows it as a "[n] " prefix and
''' disables itself. A timer enables Accept once three are ranked, and Reset clears the prefixes and
''' restarts at 1. The checkbox mirrors Core.Game.RaidEveryHour and turns the ranking buttons on or
''' off, and it cannot be checked while there are no survivors.
''' </summary>
Public Class frmRaid

    ''' <summary>
    ''' The next rank to hand out; it climbs by one with each ranking click and returns to 1 on load
    ''' and on reset.
    ''' </summary>
    Private Priority As Integer = 1

    Private Sub btn_Accept_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Accept.Click
        ' Priorities are already written to Core.Game on each click; the one reward left unranked
        ' takes the last rank, so no two share one.
        For Each ctrl As Control In Me.Controls
            If ctrl.Tag = "btn" And ctrl.Enabled Then CType(ctrl, Button).PerformClick()
        Next
        Close()
        Dispose()
    End Sub

    Private Sub frmRaid_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        KeepClientSize(Me)
        ' If this changes the box's state, CheckedChanged runs and sets the buttons to match the
        ' saved setting.
        cb_RaidHour.Checked = Core.Game.RaidEveryHour

        If Core.Game.Survivors.Count = 0 Then
            ' With AutoCheck off, clicks no longer toggle the box, so hourly raids stay off and
            ' the Click handler shows the reason instead.
            cb_RaidHour.AutoCheck = False
            cb_RaidHour.Checked = False
        End If

        Priority = 1

    End Sub

    Private Sub cb_RaidHour_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cb_RaidHour.CheckedChanged
        Core.Game.RaidEveryHour = cb_RaidHour.Checked
        btn_Accept.Enabled = Not cb_RaidHour.Checked
        For Each ctrl As Control In Me.Controls
            If ctrl.Tag = "btn" Then ctrl.Enabled = cb_RaidHour.Checked
        Next
        ' Checking it again starts the ranking over, as Reset does.
        If cb_RaidHour.Checked Then btn_Reset_Click(sender, e)
    End Sub

    Private Sub btn_Survivors_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Survivors.Click
        ' For example, with Priority at 2, a caption X becomes "[2] X".
        sender.text = "[" & Priority & "] " & sender.text
        Core.Game.RaidPriority_Survivors = Priority
        Priority += 1
        sender.Enabled = False
    End Sub
    
    Private Sub btn_Weapons_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Weapons.Click
        sender.text = "[" & Priority & "] " & sender.text
        Core.Game.RaidPriority_Weapons = Priority
        Priority += 1
        sender.Enabled = False
    End Sub

    Private Sub btn_Ammo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Ammo.Click
        sender.text = "[" & Priority & "] " & sender.text
        Core.Game.RaidPriority_AmmoSupplies = Priority
        Priority += 1
        sender.Enabled = False
    End Sub

    Private Sub btn_Water_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Water.Click
        sender.text = "[" & Priority & "] " & sender.text
        Core.Game.RaidPriority_MedicineWater = Priority
        Priority += 1
        sender.Enabled = False
    End Sub

    Private Sub ButtonCheck_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCheck.Tick
        Dim clickedButtons As Integer = 0
        For Each ctrl As Control In Me.Controls
            If ctrl.Tag = "btn" And Not ctrl.Enabled Then clickedButtons += 1
            ' The test sits inside the loop, so counting stops at three disabled tagged buttons;
            ' the fourth is ranked by Accept.
            If clickedButtons = 3 Then
                btn_Accept.Enabled = True
                Exit For
            End If
        Next
    End Sub

    Private Sub btn_Reset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Reset.Click
        btn_Accept.Enabled = False
        Priority = 1

        For Each ctrl As Control In Me.Controls
            If ctrl.Tag = "btn" Then
                ctrl.Enabled = True
                ' Substring(4) drops a prefix such as "[3] ", which is four characters long while
                ' ranks stay single-digit.
                If ctrl.Text.Contains("[") = True Then ctrl.Text = ctrl.Text.Substring(4)
            End If
        Next
    End Sub

    Private Sub cb_RaidHour_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cb_RaidHour.Click
        If Not cb_RaidHour.AutoCheck Then MsgBox("You must assign people to patrol before this can be activated.")
    End Sub

End Class
