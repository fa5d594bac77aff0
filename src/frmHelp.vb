' Shows a help window whose single text box displays one topic at a time, with text taken from
' controls on frmHelp_Resource. Opening the window shows the overview, and each topic button swaps
' in its own section. A timer tick checks for a newer release and keeps the result in
' Core.VersionCheck.CheckedOnce, which every opening of the window shares, then colours a status
' label to match. The label opens the site only when another version was reported.
Imports Zafehouse.Core

Public Class frmHelp
    Private Sub btn_Done_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Done.Click
        Me.Close()
        Me.Dispose()
        frmMain.Focus()
    End Sub

    Private Sub frmHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The overview is shown on open, so it matches what btn_Overview shows.
        txt_Document.Text = frmHelp_Resource.helpOverview.Text
    End Sub

    Private Sub btn_Weapons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Weapons.Click
        txt_Document.Text = frmHelp_Resource.helpWeapons.Text
    End Sub

    Private Sub btn_Raiding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Raiding.Click
        txt_Document.Text = frmHelp_Resource.helpRaiding.Text
    End Sub

    Private Sub btn_Resources_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Resources.Click
        txt_Document.Text = frmHelp_Resource.helpResources.Text
    End Sub

    Private Sub btn_Survivors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Survivors.Click
        txt_Document.Text = frmHelp_Resource.helpSurvivors.Text
    End Sub

    Private Sub btn_Buildings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Buildings.Click
        txt_Document.Text = frmHelp_Resource.helpBuildings.Text
    End Sub

    Private Sub btn_Overview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Overview.Click
        txt_Document.Text = frmHelp_Resource.helpOverview.Text
    End Sub

    Private Sub lbl_Site_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Site.Click
        ' The final False tells Shell not to wait for explorer to exit, so the help window stays
        ' responsive.
        Shell("explorer.exe http://www.survivalgame.example", AppWinStyle.NormalFocus, False)
    End Sub

    Private Sub NewVersionTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewVersionTimer.Tick
        Dim CheckedVersion As String

        ' Nothing means no check has stored a result yet, so a check runs; otherwise the stored
        ' result is reused.
        If Core.VersionCheck.CheckedOnce Is Nothing Then
            CheckedVersion = Core.VersionCheck.CheckForNewVersion()

            ' A check that returns Nothing leaves the cache empty, so the next tick checks again.
            Core.VersionCheck.CheckedOnce = CheckedVersion
        Else
            CheckedVersion = Core.VersionCheck.CheckedOnce
        End If

        ' A failed check (Nothing) counts as up to date. For example, if the check reports 1.3 and
        ' Game.Version is 1.2, the red branch runs and the label reads "v1.3 is available!".
        If CheckedVersion = Game.Version Or CheckedVersion Is Nothing Then
            lbl_VersionCheck.Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Bold)
            lbl_VersionCheck.BackColor = System.Drawing.Color.Green
            lbl_VersionCheck.Text = "Zafehouse is up-to-date"
            lbl_VersionCheck.Cursor = Cursors.Default
        Else
            lbl_VersionCheck.Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Bold)
            lbl_VersionCheck.BackColor = System.Drawing.Color.Red
            lbl_VersionCheck.Text = "Zafehouse v" & CheckedVersion & " is available! Click here to download."
            ' The click handler is attached only in this branch, so only this state makes the
            ' label open the site.
            AddHandler lbl_VersionCheck.Click, AddressOf lbl_Site_Click
        End If

        ' Stopping the timer limits the check and label update to the first tick.
        NewVersionTimer.Stop()
    End Sub
End Class
