''' <summary>
''' Drives Tools &gt; Options, and the dialogs it opens, through a running main form. It then checks
''' the settings, files and folders those windows leave behind. InOptions opens the window and hands
''' it to a test's action, which can in turn open the archive location and team dialogs. Settings is
''' the shared default instance, so a test that changes a value other tests read sets it back
''' itself.
''' </summary>
Public Class OptionsTests

    Private Shared ReadOnly Settings As Global.PubAssist.My.MySettings = Global.PubAssist.My.MySettings.Default

    ''' <summary>Opens Tools > Options from the main form and hands the open window to act.</summary>
    Private Shared Function InOptions(act As Action(Of PubAssist.Options)) As List(Of String)
        Dim messages As List(Of String) = Nothing
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   ' Returns what UI.Answering gives back while the Options window is open; act
                   ' receives the window once WhenReady finds it.
                   messages = UI.Answering(Sub() main.OptionsToolStripMenuItem.PerformClick(),
                                           UI.WhenReady(Of PubAssist.Options)(Function(o) True, act))
               End Sub)
        Return messages
    End Function

    <Fact>
    Public Sub AChoiceInOptionsChangesTheMainFormAtItsNextStart()
        UI.WriteProfiles({"Alpha", "/a/src", "/a/stg", "/a/prod"})
        ' Starts from Details with no backup, so the OK click below has two changes to write.
        Settings.StartupProfilesView = "Details"
        Settings.AlwaysBackup = "False"
        Try
            InOptions(Sub(o)
                          o.cboStartupView.SelectedItem = "List"
                          o.chkAlwaysBackup.Checked = True
                          o.btnOK.PerformClick()
                      End Sub)
            ' A new main form reads the saved choices at start. It should show the List view, a
            ' button offering the other view, and backup checked.
            UI.Run(Sub()
                       Dim main = UI.ShowMain()
                       Assert.Equal(View.List, main.lstProfiles1.View)
                       Assert.Equal("View Details", main.btn_ViewMode.Text)
                       Assert.True(main.cbBackup.Checked)
                   End Sub)
        Finally
            ' Restores the starting values whatever the asserts did, since later tests share these
            ' settings.
            Settings.StartupProfilesView = "Details"
            Settings.AlwaysBackup = "False"
        End Try
    End Sub

    <Fact>
    Public Sub ChangingTheArchiveLocationCancelsDeletesOrMovesTheZips()
        UI.WriteProfiles()
        ' Each pass starts with a fresh folder holding one zip, an empty default folder, and
        ' UserZipLocation pointing at the fresh folder. This keeps the three choices from seeing
        ' each other's files.
        For Each choice In {"Cancel", "Delete", "Move"}
            Dim current = UI.NewFolder("archives")
            File.WriteAllText(Path.Combine(current, "Guide_1.zip"), "zip")
            Dim defaultFolder = Path.Combine(UI.Documents, "PubAssist Archives")
            If Directory.Exists(defaultFolder) Then Directory.Delete(defaultFolder, True)
            Directory.CreateDirectory(defaultFolder)
            Settings.UserZipLocation = current
            Dim shown = ""
            InOptions(Sub(o)
                          ' The default button goes through ChangeArchiveLocation with the Default
                          ' request, which opens NewArchiveLocation.
                          UI.Answering(Sub() o.btnDefaultArchiveLocation.PerformClick(),
                                       UI.WhenReady(Of PubAssist.NewArchiveLocation)(Function(n) True,
                                                                                     Sub(n)
                                                                                         ' Exactly one of the three boxes is checked before
                                                                                         ' Button1 confirms.
                                                                                         n.chkCancel.Checked = (choice = "Cancel")
                                                                                         n.chkDelete.Checked = (choice = "Delete")
                                                                                         n.chkMove.Checked = (choice = "Move")
                                                                                         n.Button1.PerformClick()
                                                                                     End Sub))
                          ' Read after the dialog closes, once Options has reread UserZipLocation.
                          shown = o.txtArchiveLocation.Text
                      End Sub)
            ' Only Cancel keeps the old location. For Delete, the setting and the box show
            ' DefaultZipLocation, the zip and its folder are gone, and nothing reaches the default
            ' folder.
            Dim expected = If(choice = "Cancel", current, Settings.DefaultZipLocation)
            Assert.Equal(expected, Settings.UserZipLocation)
            Assert.Equal(expected, shown)
            Assert.Equal(choice = "Cancel", File.Exists(Path.Combine(current, "Guide_1.zip")))
            ' Move leaves the emptied old folder in place; only Delete removes it.
            Assert.Equal(choice <> "Delete", Directory.Exists(current))
            Assert.Equal(choice = "Move", File.Exists(Path.Combine(defaultFolder, "Guide_1.zip")))
        Next

        ' A zip of the same name in the new folder stops the move with a message; the location stays.
        Dim old = UI.NewFolder("archives"), taken = UI.NewFolder("taken")
        File.WriteAllText(Path.Combine(old, "Guide_1.zip"), "zip")
        File.WriteAllText(Path.Combine(taken, "Guide_1.zip"), "other")
        Settings.UserZipLocation = old
        Dim refusal As List(Of String) = Nothing
        InOptions(Sub(o) UI.Answering(Sub() o.btnArchiveLocation.PerformClick(),
                                      UI.WhenReady(Of PubAssist.NewArchiveLocation)(Function(n) True,
                                                                                    Sub(n)
                                                                                        n.chkMove.Checked = True
                                                                                        ' The messages raised by the confirm click are
                                                                                        ' gathered on their own, so the single refusal is
                                                                                        ' counted apart from the Options window's messages.
                                                                                        refusal = UI.Messages(Sub() n.Button1.PerformClick())
                                                                                    End Sub, taken)))
        Assert.Single(refusal)
        ' The refused move leaves both the setting and the old zip untouched.
        Assert.Equal(old, Settings.UserZipLocation)
        Assert.True(File.Exists(Path.Combine(old, "Guide_1.zip")))
    End Sub

    <Fact>
    Public Sub TeamManagementAddsTeamsThatTheEmailDialogLists()
        UI.WriteProfiles()
        ' A team without an e-mail address stays, and so do the teams after it.
        File.WriteAllText(Path.Combine(UI.AppData, "teams.xml"), "<Teams><Team><Name>Old</Name></Team><Team><Name>Zed</Name><Email>zed@example.com</Email></Team></Teams>")
        Dim refusal As List(Of String) = Nothing
        InOptions(Sub(o)
                      UI.Answering(Sub() o.btnTeamManagement.PerformClick(),
                                   UI.WhenReady(Of PubAssist.TeamManagement)(Function(t) True,
                                                                             Sub(t)
                                                                                 ' Clicked first with both boxes empty, which gives
                                                                                 ' the refusal asserted below and adds nothing.
                                                                                 refusal = UI.Messages(Sub() t.btnAdd.PerformClick())
                                                                                 t.txtTeamName.Text = "Editors"
                                                                                 t.txtTeamEmail.Text = "editors@example.com"
                                                                                 t.btnAdd.PerformClick()
                                                                             End Sub))
                  End Sub)
        Assert.Equal("You must enter a team name and team email address.", Assert.Single(refusal))
        ' Element("Email").Value would fail on a team with no Email element. The expected "Old "
        ' entry therefore shows that the saved file gives Old an empty one.
        Dim saved = XDocument.Load(Path.Combine(UI.AppData, "teams.xml")).Descendants("Team").Select(Function(t) t.Element("Name").Value & " " & t.Element("Email").Value)
        ' The new team is expected ahead of the teams already in the file.
        Assert.Equal({"Editors editors@example.com", "Old ", "Zed zed@example.com"}, saved)
        UI.Run(Sub()
                   ' The default TeamSelection form, shown on a new UI run, is expected to list
                   ' the same three teams in the same order.
                   Dim teams = Global.PubAssist.My.MyProject.Forms.TeamSelection
                   teams.Show()
                   Assert.Equal({"Editors", "Old", "Zed"}, teams.lvTeam.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
               End Sub)
    End Sub

    <Fact>
    Public Sub TeamManagementDeletesBacksUpAndRestoresTeams()
        UI.WriteProfiles()
        ' With no teams.xml present, the first backup attempt must give a message rather than a
        ' file.
        File.Delete(Path.Combine(UI.AppData, "teams.xml"))
        Dim backup = UI.NewFolder("teams")
        ' A file that is not a teams file, used for the refused restore.
        Dim notATeamsFile = Path.Combine(backup, "notes.txt")
        File.WriteAllText(notATeamsFile, "not teams")
        Dim afterDelete As String() = Nothing, afterDeleteAll As String() = Nothing, restored As String() = Nothing
        Dim noBackup As List(Of String) = Nothing, refused As List(Of String) = Nothing, afterRefusal As String() = Nothing
        Dim names = Function(t As PubAssist.TeamManagement) t.lvTeam.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
        InOptions(Sub(o)
                      UI.Answering(Sub() o.btnTeamManagement.PerformClick(),
                                   UI.WhenReady(Of PubAssist.TeamManagement)(Function(t) True,
                                                                             Sub(t)
                                                                                 ' Done before any team is added, while teams.xml is
                                                                                 ' still missing.
                                                                                 noBackup = UI.Answering(Sub() t.BackupToolStripMenuItem.PerformClick(), UI.Choosing(backup))
                                                                                 For Each team In {"Alpha", "Beta", "Gamma"}
                                                                                     t.txtTeamName.Text = team
                                                                                     t.txtTeamEmail.Text = team.ToLower() & "@example.com"
                                                                                     t.btnAdd.PerformClick()
                                                                                 Next
                                                                                 ' Index 1 is Beta, the middle of the three teams
                                                                                 ' added.
                                                                                 t.lvTeam.Items(1).Selected = True
                                                                                 t.btnDeleteTeam.PerformClick()
                                                                                 afterDelete = names(t)
                                                                                 UI.Answering(Sub() t.BackupToolStripMenuItem.PerformClick(), UI.Choosing(backup))
                                                                                 ' Button1 empties the list, which is checked as
                                                                                 ' afterDeleteAll.
                                                                                 t.Button1.PerformClick()
                                                                                 afterDeleteAll = names(t)
                                                                                 ' The backup above wrote PubAssistEmailTeams.xml
                                                                                 ' into the chosen folder. It holds only Alpha and
                                                                                 ' Gamma, because it ran after Beta's delete.
                                                                                 UI.Answering(Sub() t.RestoreToolStripMenuItem.PerformClick(), UI.Choosing(Path.Combine(backup, "PubAssistEmailTeams.xml")))
                                                                                 restored = names(t)
                                                                                 ' Restoring a file that is not a teams file gives
                                                                                 ' one message and leaves the restored list as it
                                                                                 ' was.
                                                                                 refused = UI.Answering(Sub() t.RestoreToolStripMenuItem.PerformClick(), UI.Choosing(notATeamsFile))
                                                                                 afterRefusal = names(t)
                                                                             End Sub))
                  End Sub)
        Assert.Equal({"Alpha", "Gamma"}, afterDelete)
        Assert.Empty(afterDeleteAll)
        Assert.Equal({"Alpha", "Gamma"}, restored)
        Assert.Equal("There is no Teams.xml file the expected location.", Assert.Single(noBackup))
        Assert.Single(refused)
        Assert.Equal({"Alpha", "Gamma"}, afterRefusal)
        ' The saved file matches the restored list, so restore also rewrites teams.xml.
        Dim saved = XDocument.Load(Path.Combine(UI.AppData, "teams.xml")).Descendants("Name").Select(Function(n) n.Value)
        Assert.Equal({"Alpha", "Gamma"}, saved)
    End Sub
End Class
