''' <summary>
''' Starts new games and checks the main window's opening state, the help dialog, and the version
''' check shown in the help. Ui.NewGame shows the main window. Each test's answer function handles
''' the dialogs it recognises, and Ui.Proceed closes any other dialog the way a player who carries
''' on would. CheckVersion is shared by the three version tests: it clears VersionCheck.CheckedOnce,
''' waits until the help's NewVersionTimer has stopped, and records the label's text. Only then does
''' it run the test's action and close the help.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartOpensTheHelpThenTheTownWithFourSurvivors()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Dim main As frmMain = Ui.Forms.frmMain
                   ' The main window must be enabled once NewGame returns, so the help shown at
                   ' the start has already been closed by the default answer.
                   Assert.True(main.Enabled)
                   Assert.Equal(4, Game.Survivors.Count)
                   Assert.Equal({"Baseball bat", "Baseball bat", "Pistol", "Pistol"}, Game.Survivors.Select(Function(p) p.Weapon.Name))
                   ' Only the two pistol holders start with rounds, three each.
                   Assert.Equal({0, 0, 3, 3}, Game.Survivors.Select(Function(p) p.Ammo))
                   Assert.Equal({"Fists", "Baseball bat"}, Game.Weapons.Select(Function(w) w.Name))
                   Dim buildings As List(Of Control) = main.pn_Property.Controls.Cast(Of Control).ToList()
                   Assert.Equal({"Church", "Factory", "Hospital", "Warehouse", "Store", "Mansion"}, buildings.Select(Function(c) c.Name))
                   Assert.True(buildings.All(Function(b) main.notIntersect(b)))
                   Assert.Equal("Church (Secured)", main.lbl_BuildingName.Text)
                   Assert.Equal("Water: 22 litre(s)", main.lbl_WaterSupply.Text)
                   Assert.Equal(48, main.flp_Water.Controls.Count)
                   Assert.Equal("6:00AM", main.lbl_Hour.Text)
                   Assert.Equal("72 hours left", main.lbl_HoursLeft.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpShowsEachTopicAndReopensFromTheMainWindow()
        Dim pages As New List(Of String)
        Ui.Run(Sub()
                   Ui.NewGame()
                   Ui.Main.btn_Help.PerformClick()
                   Assert.True(Ui.Main.Enabled)
                   With Ui.Forms.frmHelp_Resource
                       ' The pages must match the six help texts in the same order that the topic
                       ' buttons were clicked.
                       Assert.Equal({ .helpOverview.Text, .helpWeapons.Text, .helpRaiding.Text, .helpResources.Text, .helpSurvivors.Text, .helpBuildings.Text}, pages)
                   End With
                   ' Every page must differ from the others and be longer than 100 characters.
                   Assert.Equal(6, pages.Distinct().Count(Function(page) page.Length > 100))
               End Sub,
               Function(dialog)
                   Dim help As frmHelp = TryCast(dialog, frmHelp)
                   ' Any other dialog, or a help whose Done button shows a different caption,
                   ' returns False and falls through to Proceed, which clicks its Done button.
                   If help Is Nothing OrElse help.btn_Done.Text <> "Return to game" Then Return False
                   For Each topic As Button In {help.btn_Overview, help.btn_Weapons, help.btn_Raiding, help.btn_Resources, help.btn_Survivors, help.btn_Buildings}
                       topic.PerformClick()
                       pages.Add(help.txt_Document.Text)
                   Next
                   help.btn_Done.PerformClick()
                   Return True
               End Function)
    End Sub

    ' Once the help's version check has run: its label, after the answer has done what it does.
    Private Function CheckVersion(ByVal act As Action(Of frmHelp)) As String
        ' This stays Nothing if no help dialog reaches the point where its check has finished.
        Dim shown As String = Nothing
        Ui.Run(Sub()
                   ' Cleared so that each call starts with no recorded check. The tests then read
                   ' what the check left in it.
                   VersionCheck.CheckedOnce = Nothing
                   Ui.NewGame()
               End Sub,
               Function(dialog)
                   Dim help As frmHelp = TryCast(dialog, frmHelp)
                   ' While the timer is still running, the help is claimed (True) but left open,
                   ' so a later tick offers it again. Any dialog that is not a help gets False and
                   ' is closed by Proceed.
                   If help Is Nothing OrElse help.NewVersionTimer.Enabled Then Return help IsNot Nothing
                   shown = help.lbl_VersionCheck.Text
                   act(help)
                   help.btn_Done.PerformClick()
                   Return True
               End Function)
        Return shown
    End Function

    <Fact>
    Public Sub VersionCheckShowsANewerVersionWhoseLabelOpensTheSite()
        Dim log As String = Ui.UseExplorer()
        ' The site reports version 1.9 on a free loopback port, and the game's settings are
        ' pointed at that port.
        Dim site As Net.HttpListener = Ui.StartSite("1.9")
        Try
            Assert.Equal("Zafehouse v1.9 is available! Click here to download.", CheckVersion(Sub(help) Ui.Raise(help.lbl_VersionCheck, "OnClick", EventArgs.Empty)))
        Finally
            ' Stopping the site and pointing back at a port where nothing answers keeps later
            ' tests away from it, even when the assertion fails.
            site.Stop()
            Ui.PointAtNoSite()
        End Try
        ' A newer version that was found is kept in CheckedOnce.
        Assert.Equal("1.9", VersionCheck.CheckedOnce)
        Assert.Equal("http://www.survivalgame.example", Ui.Opened(log))
    End Sub

    <Fact>
    Public Sub VersionCheckWithoutTheSiteShowsUpToDateAndTriesAgainLater()
        ' With nothing answering, the label still reads up-to-date, and CheckedOnce stays Nothing.
        Assert.Equal("Zafehouse is up-to-date", CheckVersion(Sub(help) Return))
        Assert.Null(VersionCheck.CheckedOnce)
    End Sub

    <Fact>
    Public Sub TheSiteLabelOpensTheSite()
        ' Puts the recording explorer.exe first on PATH. Opened then polls its log for up to five
        ' seconds.
        Dim log As String = Ui.UseExplorer()
        CheckVersion(Sub(help) Ui.Raise(help.lbl_Site, "OnClick", EventArgs.Empty))
        Assert.Equal("http://www.survivalgame.example", Ui.Opened(log))
    End Sub
End Class
