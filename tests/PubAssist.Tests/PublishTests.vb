Imports System.IO.Compression

''' <summary>
''' The source gets three files, two at its top and one in sub, which is the count of 3 the publish
''' window reports; the output gets only old.html, so an archive of the output taken before
''' publishing holds exactly that entry, and a cleaned output shows no trace of it.
''' </summary>
Public Class PublishTests

    ''' <summary>A source of two files and a subfolder, and an output that holds an older file.</summary>
    Private Shared Sub MakeSite(source As String, output As String)
        File.WriteAllText(Path.Combine(source, "a.html"), "a")
        File.WriteAllText(Path.Combine(source, "b.html"), "b")
        ' WriteAllText creates no folders, so sub has to exist before c.html is written into it.
        Directory.CreateDirectory(Path.Combine(source, "sub"))
        File.WriteAllText(Path.Combine(source, "sub", "c.html"), "c")
        File.WriteAllText(Path.Combine(output, "old.html"), "old")
    End Sub

    Private Shared Function Tree(folder As String) As String()
        ' Cutting folder.Length + 1 characters removes the folder and its separator, so a folder
        ' /t/x with a file /t/x/sub/c.html yields sub/c.html; sorting makes the array comparable
        ' with the sorted expectations, and an empty folder gives an empty array.
        Return Directory.GetFiles(folder, "*", SearchOption.AllDirectories).Select(Function(f) f.Substring(folder.Length + 1)).OrderBy(Function(f) f).ToArray()
    End Function

    Private Shared Function ArchiveEntries(profile As String, Optional folder As String = Nothing) As String()
        ' Without a folder the archives are looked for in Documents under PubAssist Archives;
        ' Single fails the test unless exactly one zip named after the profile and an underscore
        ' is there.
        Dim zip = Directory.GetFiles(If(folder, Path.Combine(UI.Documents, "PubAssist Archives")), profile & "_*.zip").Single()
        Using archive = ZipFile.OpenRead(zip)
            ' ToArray reads the entries while the archive is still open; otherwise the lazy Select
            ' would run after Using has disposed it.
            Return archive.Entries.Select(Function(e) e.FullName).ToArray()
        End Using
    End Function

    <Fact>
    Public Sub PublishToStagingArchivesCleansAndCopiesTheSource()
        Dim source = UI.NewFolder("source"), staging = UI.NewFolder("staging"), production = UI.NewFolder("production")
        MakeSite(source, staging)
        ' One row of name, source, staging and production; staging is both where this publish goes
        ' and what gets archived.
        UI.WriteProfiles({"StagingGuide", source, staging, production})
        Dim archives = UI.NewFolder("archives")
        ' Archives go to a fresh folder for this test; the setting is put back to empty once the
        ' forms have closed, and ArchiveEntries is then given the folder explicitly.
        Global.PubAssist.My.MySettings.Default.UserZipLocation = archives
        ' These locals are filled inside lambdas on the forms' thread and only read after UI.Run
        ' has returned.
        Dim toPublish = "", published = "", expanded = 0, collapsed = 0, clipboard = ""
        Dim messages As List(Of String) = Nothing, publishing As List(Of String) = Nothing
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   UI.SelectProfile(main, "StagingGuide")
                   main.chkStaging.Checked = True
                   ' The timer of Answering hands the publishing window to WhenReady, which acts
                   ' only once the time label has text and then returns Cancel to close it; the
                   ' returned list holds the message boxes this outer Answering answered, and it
                   ' must stay empty.
                   publishing = UI.Answering(Sub() main.btnPublish.PerformClick(),
                       UI.WhenReady(Of PubAssist.frmPublishing)(
                           Function(p) p.lblTimeToProcessResult.Text <> "",
                           Sub(p)
                               toPublish = p.lblFilesToPublish.Text
                               published = p.lblFilesPublishedResult.Text
                               ' OnClick is protected on Control, so reflection raises the label's
                               ' Click as a real click would, since Label has no PerformClick.
                               Dim click = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                               click.Invoke(p.lblDetails, {EventArgs.Empty})
                               ' The first click expands the window and the second collapses it;
                               ' the two heights are compared with 555 and 380 below.
                               expanded = p.Height
                               click.Invoke(p.lblDetails, {EventArgs.Empty})
                               collapsed = p.Height
                               ' A nested Messages is needed because Mono runs no timer inside its
                               ' own tick, so the outer Answering cannot answer the box this click
                               ' opens.
                               messages = UI.Messages(Sub() p.btnCopyToClipboard.PerformClick())
                               ' The clipboard is read on the same STA thread that opened the
                               ' windows, the thread through which Mono's X11 driver serves it.
                               clipboard = Windows.Forms.Clipboard.GetText()
                           End Sub))
               End Sub)
        ' old.html is gone and all three source files arrived, so staging was emptied before the
        ' copy.
        Assert.Equal({"a.html", "b.html", "sub/c.html"}, Tree(staging))
        Global.PubAssist.My.MySettings.Default.UserZipLocation = ""
        ' The archive holds only what staging held before publishing.
        Assert.Equal({"old.html"}, ArchiveEntries("StagingGuide", archives))
        Assert.Empty(publishing)
        ' Both labels read 3, the number of files MakeSite put in the source.
        Assert.Equal({"3", "3"}, {toPublish, published})
        Assert.Equal({555, 380}, {expanded, collapsed})
        ' The address is the fixed prefix followed by the staging path without its first three
        ' characters, so a path abcdef would end in def.
        Dim address = "https://documentation.example/Help/" & staging.Substring(3)
        Assert.Equal(address, clipboard)
        ' Assert.Single also checks that exactly one message box came up; its text is a sentence,
        ' a CRLF and then the address.
        Assert.Equal("The following has been copied to the Clipboard:" & vbCrLf & address, Assert.Single(messages))
    End Sub

    ''' <summary>A script standing in for Chrome: it writes the address that it is given to name.out.</summary>
    Private Shared Function ChromeScript(name As String) As String
        ' Each script sits in a fresh folder, so its output file cannot be left over from an
        ' earlier run.
        Dim script = Path.Combine(UI.NewFolder("chrome"), name)
        ' The shell writes its first argument into a file named after the script's own path plus
        ' .out, so chrome1 writes chrome1.out; echo adds a newline, which the asserts trim.
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""$1"" > ""$0.out""" & vbLf)
        ' The script must be executable to be started directly; WaitForExit makes sure chmod has
        ' finished before the path is returned.
        Process.Start("chmod", "+x " & script).WaitForExit()
        Return script
    End Function

    ''' <summary>Publishes the selected profile, then runs Open in Chrome in the publishing window.</summary>
    Private Shared Sub PublishAndOpenInChrome(main As PubAssist.frmPubAssist)
        ' The messages returned are dropped here; the only check on this publish is the file each
        ' script writes.
        UI.Answering(Sub() main.btnPublish.PerformClick(),
                     UI.WhenReady(Of PubAssist.frmPublishing)(Function(p) p.lblTimeToProcessResult.Text <> "",
                                                               Sub(p) p.OpenInChromeToolStripMenuItem.PerformClick()))
    End Sub

    <Fact>
    Public Sub PublishToProductionArchivesAndReplacesTheProductionFolder()
        Dim source = UI.NewFolder("source"), staging = UI.NewFolder("staging"), production = UI.NewFolder("production")
        Dim earlier = UI.NewFolder("earlier")
        ' Production is the output here, so it holds old.html and is what gets archived.
        MakeSite(source, production)
        ' Both profiles share source and staging; the first one's production folder stays empty.
        UI.WriteProfiles({"EarlierGuide", source, staging, earlier}, {"ProductionGuide", source, staging, production})
        Dim chrome1 = ChromeScript("chrome1"), chrome2 = ChromeScript("chrome2")
        ' The first Open in Chrome must launch chrome1, before Options switches the location to
        ' chrome2.
        Global.PubAssist.My.MySettings.Default.ChromeLocation = chrome1
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   UI.SelectProfile(main, "EarlierGuide")
                   main.chkProduction.Checked = True
                   PublishAndOpenInChrome(main)
                   ' WhenReady returns Cancel after OK, but Answering only sets a result on a
                   ' window still visible, so the OK stands.
                   UI.Answering(Sub() main.OptionsToolStripMenuItem.PerformClick(),
                                UI.WhenReady(Of PubAssist.Options)(Function(o) True, Sub(o)
                                                                                          o.txtChrome.Text = chrome2
                                                                                          o.btnOK.PerformClick()
                                                                                      End Sub))
                   UI.SelectProfile(main, "ProductionGuide")
                   PublishAndOpenInChrome(main)
                   ' The scripts run as separate processes, so messages are pumped until both
                   ' output files exist, for up to 30 seconds.
                   UI.WaitUntil(Function() File.Exists(chrome1 & ".out") AndAlso File.Exists(chrome2 & ".out"))
               End Sub)
        Assert.Equal({"a.html", "b.html", "sub/c.html"}, Tree(production))
        ' Staging stays empty, so publishing to production leaves it alone.
        Assert.Empty(Tree(staging))
        ' No archive folder is set in this test, so the archive is looked for in the Documents
        ' default.
        Assert.Equal({"old.html"}, ArchiveEntries("ProductionGuide"))
        ' Each script received the address of its own profile's production folder, built the same
        ' way as in the staging test.
        Assert.Equal("https://documentation.example/Help/" & earlier.Substring(3), File.ReadAllText(chrome1 & ".out").Trim())
        Assert.Equal("https://documentation.example/Help/" & production.Substring(3), File.ReadAllText(chrome2 & ".out").Trim())
    End Sub

    <Fact>
    Public Sub PublishRefusesAMissingSourceAndNoTarget()
        Dim source = UI.NewFolder("source"), staging = UI.NewFolder("staging")
        ' The -missing suffix names a folder that NewFolder never made; NoTarget has a real source
        ' and is refused only for having no target checked.
        UI.WriteProfiles({"NoSource", source & "-missing", staging, staging}, {"NoTarget", source, staging, staging})
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   ' Filling the source and staging boxes does not count as a selected profile, so
                   ' the first click is still refused.
                   main.txtProfileSource2.Text = source
                   main.txtProfileStagingLoc2.Text = staging
                   main.chkStaging.Checked = True
                   Dim messages = UI.Messages(Sub() main.btnPublish.PerformClick())
                   ' StartsWith allows more text after the fixed sentence.
                   Assert.StartsWith("You must select a profile from the Profiles list.", Assert.Single(messages))

                   UI.SelectProfile(main, "NoSource")
                   main.chkStaging.Checked = True
                   messages = UI.Messages(Sub() main.btnPublish.PerformClick())
                   Assert.StartsWith("The source folder cannot be located.", Assert.Single(messages))

                   UI.SelectProfile(main, "NoTarget")
                   ' The checkbox keeps its state from the previous click, so it is cleared here
                   ' to leave no target chosen.
                   main.chkStaging.Checked = False
                   messages = UI.Messages(Sub() main.btnPublish.PerformClick())
                   Assert.Equal("You must select to publish to Staging or Production.", Assert.Single(messages))
               End Sub)
    End Sub

    ''' <summary>Publishes the selected profile to staging, handing the open window to act.</summary>
    Private Shared Function Publish(main As PubAssist.frmPubAssist, ready As Func(Of PubAssist.frmPublishing, Boolean),
                                    act As Action(Of PubAssist.frmPublishing)) As List(Of String)
        ' Always publishes to staging; ready decides when act runs, and the returned list holds
        ' the answered message boxes.
        main.chkStaging.Checked = True
        Return UI.Answering(Sub() main.btnPublish.PerformClick(), UI.WhenReady(Of PubAssist.frmPublishing)(ready, act))
    End Function

    <Fact>
    Public Sub CancelStopsThePublishBeforeTheOutputChanges()
        Dim source = UI.NewFolder("source"), staging = UI.NewFolder("staging")
        MakeSite(source, staging)
        UI.WriteProfiles({"Cancelled", source, staging, staging})
        Dim messages As List(Of String) = Nothing
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   UI.SelectProfile(main, "Cancelled")
                   ' Clicked in Load, once the worker has started.
                   Dim publishing = Global.PubAssist.My.MyProject.Forms.frmPublishing
                   AddHandler publishing.Load, Sub() publishing.btnCancel.PerformClick()
                   ' The window is closed as soon as it shows, without waiting for a finished
                   ' time.
                   messages = Publish(main, Function(p) True, Sub(p) p.Close())
                   ' The worker is no longer busy once the window has closed.
                   Assert.False(publishing.BackgroundWorker1.IsBusy)
               End Sub)
        Assert.Empty(messages)
        ' Staging still holds only old.html: it was neither emptied nor filled.
        Assert.Equal({"old.html"}, Tree(staging))
    End Sub

    <Fact>
    Public Sub ASecondPublishArchivesAgainAndATakenArchiveNameAsksOnce()
        Dim source = UI.NewFolder("source"), staging = UI.NewFolder("staging"), archives = UI.NewFolder("archives")
        MakeSite(source, staging)
        UI.WriteProfiles({"Again", source, staging, staging})
        Global.PubAssist.My.MySettings.Default.UserZipLocation = archives
        Dim asked As List(Of String) = Nothing
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   UI.SelectProfile(main, "Again")
                   ' The first publish archives staging; Cancel closes the window once the time
                   ' label has text.
                   Publish(main, Function(p) p.lblTimeToProcessResult.Text <> "", Sub(p) p.btnCancel.PerformClick())
                   ' Waiting over a second lets the second archive get a name of its own, and two
                   ' zips must be in the folder afterwards.
                   Threading.Thread.Sleep(1100)
                   UI.SelectProfile(main, "Again")
                   Publish(main, Function(p) p.lblTimeToProcessResult.Text <> "", Sub(p) p.btnCancel.PerformClick())
                   Assert.Equal(2, Directory.GetFiles(archives).Length)

                   ' The zip option asks whether to go on when the archive cannot be written; Yes publishes.
                   File.WriteAllText(Path.Combine(staging, "old.html"), "old")
                   Threading.Thread.Sleep(1100)
                   UI.SelectProfile(main, "Again")
                   ' A file is written at the path held in Module1.zipPath, read after the profile
                   ' is selected, so that path is already taken before this publish.
                   File.WriteAllText(PubAssist.Module1.zipPath, "taken")
                   main.chkStaging.Checked = True
                   main.chkZipOutput.Checked = True
                   Dim answers = 0
                   ' This answer keeps the publishing window open with None until its time label
                   ' has text, then closes it with Cancel; the first message box gets Yes and any
                   ' later one No, and only message boxes are collected.
                   asked = UI.Answering(Sub() main.btnPublish.PerformClick(),
                                        Function(f, text)
                                            If Not UI.IsMessageBox(f) Then Return If(CType(f, PubAssist.frmPublishing).lblTimeToProcessResult.Text = "", DialogResult.None, DialogResult.Cancel)
                                            answers += 1
                                            Return If(answers = 1, DialogResult.Yes, DialogResult.No)
                                        End Function)
               End Sub)
        Global.PubAssist.My.MySettings.Default.UserZipLocation = ""
        ' Exactly one box came up, about the output folder, and its Yes let the publish go on to
        ' fill staging.
        Assert.Equal(1, asked.Count)
        Assert.StartsWith("Your selected output folder", asked(0))
        Assert.Equal({"a.html", "b.html", "sub/c.html"}, Tree(staging))
    End Sub

    <Fact>
    Public Sub EmailHandsTheTeamMessageToOutlook()
        ' These folders are never made, because nothing is published; only the profile's name and
        ' staging path reach the message.
        UI.WriteProfiles({"MailGuide", "S:\Src\Mail", "S:\Stage\Mail", "P:\Prod\Mail"})
        ' A team without an e-mail address stays when a team is added.
        File.WriteAllText(Path.Combine(UI.AppData, "teams.xml"), "<Teams><Team><Name>Zed</Name></Team></Teams>")
        ' The staging user name and password set here must show up in the message body.
        Global.PubAssist.My.MySettings.Default.StagingUserName = "reviewer"
        Global.PubAssist.My.MySettings.Default.StagingPassword = "s3cret"
        ' The message is captured from Console output while OK is clicked.
        Dim mail As New StringWriter
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   UI.SelectProfile(main, "MailGuide")
                   main.chkStaging.Checked = True
                   ' TeamSelection is shown modeless, so it needs no Answering.
                   Dim teams = Global.PubAssist.My.MyProject.Forms.TeamSelection
                   teams.Show()
                   teams.txtTeamName.Text = "Writers"
                   teams.txtTeamEmail.Text = "writers@example.com"
                   teams.btnAdd.PerformClick()
                   teams.lvTeam.Items(0).Selected = True
                   ' Header type index 2 is chosen; the asserts check only the message text that
                   ' results.
                   teams.comboHeaderType.SelectedIndex = 2
                   Dim console = System.Console.Out
                   System.Console.SetOut(mail)
                   Try
                       teams.btnOK.PerformClick()
                   Finally
                       ' Restoring in Finally stops later output from going into this
                       ' StringWriter, even when the click throws.
                       System.Console.SetOut(console)
                   End Try
               End Sub)
        ' Both teams are saved, the new one before Zed.
        Assert.Equal({"Writers", "Zed"}, XDocument.Load(Path.Combine(UI.AppData, "teams.xml")).Descendants("Name").Select(Function(n) n.Value))
        Dim message = mail.ToString()
        Assert.Contains("To: writers@example.com", message)
        Assert.Contains("Subject: MailGuide Published", message)
        Assert.Contains("RequestForReview.png", message)
        Assert.Contains("sent to all Writers members", message)
        Assert.Contains("<i>MailGuide</i> has been published to staging", message)
        ' The link is the fixed prefix followed by the staging path S:\Stage\Mail without its
        ' first three characters and with slashes, Stage/Mail.
        Assert.Contains("href='https://documentation.example/Help/Stage/Mail'", message)
        Assert.Contains("<b>Username: </b>reviewer<br/><b>Password: </b>s3cret", message)
    End Sub
End Class
