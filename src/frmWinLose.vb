Imports Zafehouse.Core

Public Class frmWinLose
    ' This is the score.
    Private Score As Integer

    ' Load the labels with data.
    ' @param sender The form
    ' @param e The event
    Private Sub frmWinLose_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Change the title and text depending on the result.
        If Core.Game.GameWin Then
            Me.Text = "The survivors have escaped the town."
            tb_Story.Text = "Odds be damned, people have survived. Against an onslaught of vicious, " & _
                            "flesh-eating dead, there are those alive to tell the story. Of course, can they " & _
                            "adjust to a normal life after the horrors they've experienced? At least they will " & _
                            "have the chance."

            ' Add the win bonus to the score.
            Score = 250
            ' Score starts at the bonus and the CalculateScore result is added afterwards. A lost
            ' game, or one neither won nor lost, starts from zero.
            lbl_WinBonus.Text = "Win bonus: " & Score
        ElseIf Core.Game.GameLose Then
            Me.Text = "The survivors have perished."
            tb_Story.Text = "Despite fighting bravely against their lifeless opponents, the survivors have " & _
                            "succumbed. A quiet settles on the small town and, as night begins to fill the " & _
                            "sky, all that can be heard are the moans of the walking dead."

            ' On a loss, everyone still alive counts as lost. This must run before CalculateScore
            ' so the 25-point penalty applies, while each still earns 50 as a survivor.
            Core.Game.SurvivorsLost += Game.GetTotalSurvivors()
        End If

        ' Calculate score.
        Score += Game.CalculateScore()

        ' Populate the information.
        If Core.Game.GameWin Then
            lbl_SurvivorsRescued.Text = "Survivors rescued: " & Game.GetTotalSurvivors()
        ElseIf Core.Game.GameLose Then
            ' A loss always shows zero rescued, even though the score counted those survivors.
            lbl_SurvivorsRescued.Text = "Survivors rescued: 0"
        End If
        lbl_BuildingsHeld.Text = "Buildings held: " & Game.GetBuildingsHeld() & " / 6"
        lbl_SurvivorHours.Text = "Combined survivor hours: " & Game.GetSurvivorHours()
        lbl_ZombiesKilled.Text = "Zombies killed: " & Core.Game.ZombiesKilled
        lbl_SurvivorsLost.Text = "Survivors lost: " & Core.Game.SurvivorsLost
        lbl_Turned.Text = "Survivors turned: " & Core.Game.SurvivorsTurned
        lbl_SurvivorsInfected.Text = "Survivors infected: " & Game.GetSurvivorsInfected()
        lbl_Score.Text = "Score: " & Score
    End Sub

    ' Just close the form if we have so desired.
    ' @param sender The button that was clicked
    ' @param e The event
    Private Sub btn_Quit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Quit.Click
        Close()
        Dispose()
    End Sub

    ' Start a new game.
    ' @param sender The button that was clicked
    ' @param e The event
    Private Sub btn_NewGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_NewGame.Click
        ' The flag is set before Dispose so it is already in place when the form closes.
        Core.Game.DoNewGame = True
        Close()
        Dispose()
    End Sub

    ' This will hopefully force no focus on the read-only text box.
    ' @param sender The text box
    ' @param e The event
    Private Sub tb_Story_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Story.GotFocus
        btn_NewGame.Focus()
    End Sub

    ' Upload the player's score.
    ' @param sender The button that was clicked
    ' @param e The event
    Private Sub btn_UploadScore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_UploadScore.Click
        ' The score is sent as text, and the form closes once the call returns.
        Core.ScoreUpload.DoScoreUpload(CStr(Score))
        Close()
        Dispose()
    End Sub
End Class
