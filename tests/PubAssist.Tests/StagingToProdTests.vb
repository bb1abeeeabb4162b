Imports System.IO.Compression

Public Class StagingToProdTests

    <Fact>
    Public Sub StagingToProdArchivesProductionAndCopiesStagingIntoIt()
        ' Staging gets two files, one of them in sub; production gets old.html, which must end up
        ' archived and gone.
        Dim staging = UI.NewFolder("staging"), production = UI.NewFolder("production")
        File.WriteAllText(Path.Combine(staging, "new.html"), "new")
        Directory.CreateDirectory(Path.Combine(staging, "sub"))
        File.WriteAllText(Path.Combine(staging, "sub", "page.html"), "page")
        File.WriteAllText(Path.Combine(production, "old.html"), "old")
        ' The source is unused, because this path copies staging straight to production.
        UI.WriteProfiles({"ToProd", "/unused", staging, production})
        Dim archives = UI.NewFolder("archives")
        Dim progress = ""
        Dim messages As List(Of String) = Nothing
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   UI.SelectProfile(main, "ToProd")
                   ' The archive location is set through Options rather than through the setting:
                   ' Options opens NewArchiveLocation, which needs its own Answering because Mono
                   ' runs no timer inside a tick, and archives is the path that any folder dialog
                   ' it opens gets.
                   UI.Answering(Sub() main.OptionsToolStripMenuItem.PerformClick(),
                                UI.WhenReady(Of PubAssist.Options)(Function(o) True,
                                                                   Sub(o)
                                                                       UI.Answering(Sub() o.btnArchiveLocation.PerformClick(),
                                                                                    UI.WhenReady(Of PubAssist.NewArchiveLocation)(Function(n) True,
                                                                                                                                  Sub(n)
                                                                                                                                      ' chkMove is checked before Button1 confirms the new
                                                                                                                                      ' location.
                                                                                                                                      n.chkMove.Checked = True
                                                                                                                                      n.Button1.PerformClick()
                                                                                                                                  End Sub, archives))
                                                                       o.btnOK.PerformClick()
                                                                   End Sub))
                   ' The window is read once btnCancel says Close, the sign that the copy ended,
                   ' and is then closed with that button.
                   messages = UI.Answering(Sub() main.btnStagingToProd.PerformClick(),
                                UI.WhenReady(Of PubAssist.StagingToProd)(Function(w) w.btnCancel.Text = "Close",
                                                                         Sub(w)
                                                                             progress = w.txtProgress.Text
                                                                             w.btnCancel.PerformClick()
                                                                         End Sub))
               End Sub)
        ' Paths relative to production and sorted, as Tree builds them in the publish tests.
        Dim files = Directory.GetFiles(production, "*", SearchOption.AllDirectories).Select(Function(f) f.Substring(production.Length + 1)).OrderBy(Function(f) f)
        Assert.Equal({"new.html", "sub/page.html"}, files)
        ' The Options change left UserZipLocation set, so it is cleared for the tests that follow.
        Global.PubAssist.My.MySettings.Default.UserZipLocation = ""
        Dim zip = Directory.GetFiles(archives, "ToProd_*.zip").Single()
        Using archive = ZipFile.OpenRead(zip)
            ' The archive holds production's content from before the copy.
            Assert.Equal({"old.html"}, archive.Entries.Select(Function(e) e.FullName))
        End Using
        ' The progress text lists the destination path of each copied file and a total of 2.
        Assert.Contains(Path.Combine(production, "sub", "page.html"), progress)
        Assert.Contains("Total number of files published: 2", progress)
        Assert.Empty(messages)
    End Sub

    <Fact>
    Public Sub CancelStopsStagingToProdBeforeProductionChanges()
        Dim staging = UI.NewFolder("staging"), production = UI.NewFolder("production")
        File.WriteAllText(Path.Combine(staging, "new.html"), "new")
        File.WriteAllText(Path.Combine(production, "old.html"), "old")
        UI.WriteProfiles({"Cancelled", "/unused", staging, production})
        Dim messages As List(Of String) = Nothing
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   UI.SelectProfile(main, "Cancelled")
                   ' Clicked in Load, once the worker has started.
                   Dim window = Global.PubAssist.My.MyProject.Forms.StagingToProd
                   AddHandler window.Load, Sub() window.btnCancel.PerformClick()
                   messages = UI.Messages(Sub() main.btnStagingToProd.PerformClick())
                   Assert.False(window.BackgroundWorker2.IsBusy)
               End Sub)
        ' No message box came up, and production still holds only old.html.
        Assert.Empty(messages)
        Assert.Equal({"old.html"}, Directory.GetFiles(production).Select(Function(f) Path.GetFileName(f)))
    End Sub

    <Fact>
    Public Sub StagingToProdRefusesMissingOrEmptyFolders()
        Dim empty = UI.NewFolder("empty"), staging = UI.NewFolder("staging")
        File.WriteAllText(Path.Combine(staging, "new.html"), "new")
        ' Three profiles, each failing one check: staging missing, staging empty, production
        ' missing.
        UI.WriteProfiles({"NoStaging", "/unused", empty & "-missing", empty}, {"EmptyStaging", "/unused", empty, empty},
                         {"NoProduction", "/unused", staging, staging & "-missing"})
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   ' Each entry is a profile name and a message prefix, split on the bar.
                   For Each refusal In {"NoStaging|The Staging location for the selected profile does not exist.",
                                        "EmptyStaging|There are no files located in the Staging location",
                                        "NoProduction|The Production location for the selected profile does not exist."}
                       UI.SelectProfile(main, refusal.Split("|"c)(0))
                       Dim messages = UI.Messages(Sub() main.btnStagingToProd.PerformClick())
                       Assert.StartsWith(refusal.Split("|"c)(1), Assert.Single(messages))
                   Next
               End Sub)
        ' None of the refusals touched the staging files.
        Assert.Equal({"new.html"}, Directory.GetFiles(staging).Select(Function(f) Path.GetFileName(f)))
    End Sub
End Class
