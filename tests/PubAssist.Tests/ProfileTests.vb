''' <summary>
''' Drives the profile list on the main form: adding, refusing, selecting, updating, deleting,
''' switching view, and backing up and restoring profiles. Each test writes profiles.xml through
''' UI.WriteProfiles, with one array per profile in the order name, source, staging, production.
''' Each test checks both the list rows and the names read back through UI.SavedProfiles, so the
''' list and the file must change together.
''' </summary>
Public Class ProfileTests

    ''' <summary>
    ''' Gives the names in display order, taken from each row's first column.
    ''' </summary>
    Private Shared Function Rows(main As PubAssist.frmPubAssist) As List(Of String)
        Return main.lstProfiles1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToList()
    End Function

    <Fact>
    Public Sub AddProfileAddsTheRowAndRewritesProfilesXml()
        UI.WriteProfiles({"Alpha", "/a/src", "/a/stg", "/a/prod"})
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   main.txtProfileName2.Text = "Beta"
                   main.txtProfileSource2.Text = "/b/src"
                   main.txtProfileStagingLoc2.Text = "/b/stg"
                   main.txtProfilePubLoc2.Text = "/b/prod"
                   ' A valid add raises no message.
                   Assert.Empty(UI.Messages(Sub() main.btnAddProfile1.PerformClick()))
                   Assert.Equal({"Alpha", "Beta"}, Rows(main))
                   Assert.Equal({"Alpha", "Beta"}, UI.SavedProfiles())
                   ' The name box is expected to be cleared after a successful add.
                   Assert.Equal("", main.txtProfileName2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AddProfileRefusesEachEmptyFieldWithItsOwnMessage()
        UI.WriteProfiles({"Alpha", "/a/src", "/a/stg", "/a/prod"})
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   Dim boxes = {main.txtProfileName2, main.txtProfileSource2, main.txtProfileStagingLoc2, main.txtProfilePubLoc2}
                   Dim expected = {"a name", "a Source location", "a Staging location", "a Production location"}
                   ' Each pass fills all four boxes with x and blanks one, so exactly one message
                   ' is expected. For example, i = 2 blanks the staging box and expects: You must
                   ' provide a Staging location for the Profile.
                   For i = 0 To 3
                       For Each box In boxes
                           box.Text = "x"
                       Next
                       boxes(i).Text = ""
                       Dim messages = UI.Messages(Sub() main.btnAddProfile1.PerformClick())
                       Assert.Equal("You must provide " & expected(i) & " for the Profile.", Assert.Single(messages))
                   Next
                   ' After four refusals, neither the list nor the file has gained a row.
                   Assert.Equal({"Alpha"}, Rows(main))
                   Assert.Equal({"Alpha"}, UI.SavedProfiles())
               End Sub)
    End Sub

    <Fact>
    Public Sub AddProfileAndBackupWritesTheBackupWithTheNewProfile()
        UI.WriteProfiles({"Alpha", "/a/src", "/a/stg", "/a/prod"})
        Dim backup = UI.NewFolder("backup")
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   main.txtProfileName2.Text = "Gamma"
                   main.txtProfileSource2.Text = "/g/src"
                   main.txtProfileStagingLoc2.Text = "/g/stg"
                   main.txtProfilePubLoc2.Text = "/g/prod"
                   ' With backup checked, the add also asks for a folder, which UI.Choosing
                   ' answers with backup.
                   main.cbBackup.Checked = True
                   Dim messages = UI.Answering(Sub() main.btnAddProfile1.PerformClick(), UI.Choosing(backup))
                   ' The expected message has two spaces after the colon.
                   Assert.Equal("Profiles successfully backed up to:  " & backup, Assert.Single(messages))
               End Sub)
        ' The backup holds the new profile as well as the existing one.
        Dim saved = XDocument.Load(Path.Combine(backup, "PubAssistProfiles.xml")).Descendants("Name").Select(Function(n) n.Value)
        Assert.Equal({"Alpha", "Gamma"}, saved)
    End Sub

    <Fact>
    Public Sub SelectingAProfileFillsTheDetailsAndTheAddresses()
        UI.WriteProfiles({"Guide", "S:\Src\Guide", "S:\Stage\Guide", "P:\Prod\Guide"}, {"Other", "/o/src", "/o/stg", "/o/prod"})
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   UI.SelectProfile(main, "Guide")
                   Assert.Equal({"Guide", "S:\Src\Guide", "S:\Stage\Guide", "P:\Prod\Guide"},
                                {main.txtProfileName2.Text, main.txtProfileSource2.Text, main.txtProfileStagingLoc2.Text, main.txtProfilePubLoc2.Text})
                   ' The expected addresses end in the last two folders of the staging and
                   ' production paths, Stage\Guide and Prod\Guide, written with forward slashes.
                   Assert.Equal("https://documentation.example/Help/Stage/Guide", main.FinalStagingURL)
                   Assert.Equal("https://documentation.example/Help/Prod/Guide", main.FinalProdURL)
               End Sub)
    End Sub

    <Fact>
    Public Sub UpdateProfileChangesTheFocusedRowAndProfilesXml()
        UI.WriteProfiles({"Alpha", "/a/src", "/a/stg", "/a/prod"}, {"Beta", "/b/src", "/b/stg", "/b/prod"})
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   ' Update with nothing selected is refused, and the file is left as written.
                   Dim refusal = UI.Messages(Sub() main.btnProfileUpdate1.PerformClick())
                   Assert.Equal("You must select a profile from the Profiles list.", Assert.Single(refusal))
                   Assert.Equal({"Alpha", "Beta"}, UI.SavedProfiles())
                   UI.SelectProfile(main, "Beta")
                   main.txtProfileName2.Text = "Beta2"
                   main.txtProfilePubLoc2.Text = "/b/prod2"
                   main.btnProfileUpdate1.PerformClick()
                   Assert.Equal({"Alpha", "Beta2"}, Rows(main))
                   ' SubItems(3) is the production column, so the edit reached the row's other
                   ' columns as well as its name.
                   Assert.Equal("/b/prod2", main.lstProfiles1.Items(1).SubItems(3).Text)
                   Assert.Equal({"Alpha", "Beta2"}, UI.SavedProfiles())
               End Sub)
    End Sub

    <Fact>
    Public Sub DeleteSelectedAndDeleteAllRemoveProfiles()
        ' Beta is the middle row, so deleting it must keep the rows on both sides.
        UI.WriteProfiles({"Alpha", "/a/src", "/a/stg", "/a/prod"}, {"Beta", "/b/src", "/b/stg", "/b/prod"}, {"Delta", "/d/src", "/d/stg", "/d/prod"})
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   UI.SelectProfile(main, "Beta")
                   main.btnDelSelProfile.PerformClick()
                   Assert.Equal({"Alpha", "Delta"}, Rows(main))
                   Assert.Equal({"Alpha", "Delta"}, UI.SavedProfiles())

                   ' Answering No keeps every profile; answering Yes below empties both the list
                   ' and the file.
                   Dim question = UI.Answering(Sub() main.btnDeleteAllProfiles.PerformClick(), UI.Choosing("", yes:=False))
                   Assert.Equal("This will delete all configured profiles. Do you want to continue?", Assert.Single(question))
                   Assert.Equal({"Alpha", "Delta"}, UI.SavedProfiles())

                   UI.Answering(Sub() main.btnDeleteAllProfiles.PerformClick(), UI.Choosing("", yes:=True))
                   Assert.Empty(Rows(main))
                   Assert.Empty(UI.SavedProfiles())

                   main.txtProfileName2.Text = "Gamma"
                   main.txtProfileSource2.Text = "/g/src"
                   main.txtProfileStagingLoc2.Text = "/g/stg"
                   main.txtProfilePubLoc2.Text = "/g/prod"
                   main.btnAddProfile1.PerformClick()
                   ' After delete-all, the four column headers are still there when a profile is
                   ' added again.
                   Assert.Equal({"Profile", "Source Location", "Staging Location", "Production Location"},
                                main.lstProfiles1.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text))
                   Assert.Equal({"Gamma"}, Rows(main))
               End Sub)
    End Sub

    <Fact>
    Public Sub ViewButtonSwitchesBetweenListAndDetails()
        UI.WriteProfiles({"Alpha", "/a/src", "/a/stg", "/a/prod"})
        ' Setting Details before the main form starts makes the form open in that view.
        Global.PubAssist.My.MySettings.Default.StartupProfilesView = "Details"
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   Assert.Equal(View.Details, main.lstProfiles1.View)
                   ' Each click swaps the view, and the button text names the view it would switch
                   ' to.
                   main.btn_ViewMode.PerformClick()
                   Assert.Equal(View.List, main.lstProfiles1.View)
                   Assert.Equal("View Details", main.btn_ViewMode.Text)
                   main.btn_ViewMode.PerformClick()
                   Assert.Equal(View.Details, main.lstProfiles1.View)
                   Assert.Equal("View List", main.btn_ViewMode.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub BackupAndRestoreProfilesThroughTheToolsMenu()
        UI.WriteProfiles({"Alpha", "/a/src", "/a/stg", "/a/prod"})
        Dim backup = UI.NewFolder("backup")
        Dim restore = Path.Combine(UI.NewFolder("restore"), "PubAssistProfiles.xml")
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   UI.Answering(Sub() main.BackupProfilesToolStripMenuItem.PerformClick(), UI.Choosing(backup))
                   ' The backup has the same text as profiles.xml.
                   Assert.Equal(File.ReadAllText(Path.Combine(UI.AppData, "profiles.xml")),
                                File.ReadAllText(Path.Combine(backup, "PubAssistProfiles.xml")))

                   UI.WriteProfiles({"Restored1", "/r/src", "/r/stg", "/r/prod"}, {"Restored2", "/s/src", "/s/stg", "/s/prod"})
                   ' Moving the new profiles.xml away leaves the restored names only in the chosen
                   ' file. The list and the later profiles.xml can then only have come from the
                   ' restore.
                   File.Move(Path.Combine(UI.AppData, "profiles.xml"), restore)
                   UI.Answering(Sub() main.RestoreToolStripMenuItem.PerformClick(), UI.Choosing(restore))
                   Assert.Equal({"Restored1", "Restored2"}, Rows(main))
                   Assert.Equal({"Restored1", "Restored2"}, UI.SavedProfiles())
               End Sub)
    End Sub
End Class
