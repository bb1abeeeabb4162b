''' <summary>
''' Exercises two tools of the main form: the update check behind the second status label, run
''' against a version file in the repository's stubs/update-server folder and then against a port
''' where nothing answers, and the Create Portable window, tried with no location, an existing
''' folder, a missing folder and the program's own folder. The served version file and ServerVersion
''' are changed for the test and restored in Finally, even when the forms fail.
''' </summary>
Public Class ToolsTests

    <Fact>
    Public Sub CheckForUpdateFromTheStatusBarOffersAHigherVersionOrSaysItCouldNotCheck()
        UI.WriteProfiles()
        ' The update server stand-in serves the repository's stubs/update-server folder.
        Dim root = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        ' Walks up from the test binaries' folder until it reaches the folder that holds
        ' stubs/update-server.
        While Not Directory.Exists(Path.Combine(root.FullName, "stubs", "update-server"))
            root = root.Parent
        End While
        Dim served = Path.Combine(root.FullName, "stubs", "update-server", "Help", "InfoDev", "InfoDev_Tools", "PubAssist", "version.txt")
        ' The served version is kept so that Finally can put it back.
        Dim current = File.ReadAllText(served)
        Dim offer As List(Of String) = Nothing, status = "", unreachable = ""
        Dim address = PubAssist.GlobalVariables.ServerVersion
        File.WriteAllText(served, "2.0.0.0" & vbLf)
        Try
            UI.Run(Sub()
                       Dim main = UI.ShowMain()
                       ' The click starts the check, and the wait pumps messages until the label
                       ' no longer starts with Checking; the offer box is answered No, so nothing
                       ' is downloaded.
                       offer = UI.Answering(Sub()
                                                main.ToolStripStatusLabel2.PerformClick()
                                                UI.WaitUntil(Function() Not main.ToolStripStatusLabel2.Text.StartsWith("Checking"))
                                            End Sub, UI.Choosing("", yes:=False))
                       ' After the offer is declined, the label reads Check for Update again.
                       status = main.ToolStripStatusLabel2.Text
                       ' Nothing listens on port 1.
                       PubAssist.GlobalVariables.ServerVersion = "https://docs.example:1/Help/InfoDev/InfoDev_Tools/PubAssist/version.txt"
                       ' This check runs outside Answering because a failed check is expected to
                       ' show no box, only the label text.
                       main.ToolStripStatusLabel2.PerformClick()
                       UI.WaitUntil(Function() Not main.ToolStripStatusLabel2.Text.StartsWith("Checking"))
                       unreachable = main.ToolStripStatusLabel2.Text
                   End Sub)
        Finally
            File.WriteAllText(served, current)
            PubAssist.GlobalVariables.ServerVersion = address
        End Try
        Assert.Equal("An update is available. Do you wish to download now?", Assert.Single(offer))
        Assert.Equal("Check for Update", status)
        Assert.Equal("Could not check for update", unreachable)
    End Sub

    <Fact>
    Public Sub CreatePortableCopiesTheProgramOrAsksForALocation()
        UI.WriteProfiles()
        Dim folder = UI.NewFolder("portable")
        Dim program = Path.Combine(folder, Path.GetFileName(Application.ExecutablePath))
        ' An older file with the program's name sits there, so a successful copy must overwrite it
        ' byte for byte.
        File.WriteAllText(program, "an earlier copy")
        Dim refusal As List(Of String) = Nothing, placed As List(Of String) = Nothing, missing As List(Of String) = Nothing
        Dim cursor As Cursor = Nothing, own As List(Of String) = Nothing
        ' The running program's size is kept to show that trying to copy it onto itself leaves it
        ' unchanged.
        Dim length = New FileInfo(Application.ExecutablePath).Length
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   UI.Answering(Sub() main.CreatePortableVersionToolStripMenuItem.PerformClick(),
                                UI.WhenReady(Of PubAssist.CreatePortable)(Function(c) True,
                                                                          Sub(c)
                                                                              ' The first click has no location and is refused.
                                                                              refusal = UI.Messages(Sub() c.btnCreate.PerformClick())
                                                                              c.txtLocation.Text = folder
                                                                              placed = UI.Messages(Sub() c.btnCreate.PerformClick())
                                                                              ' A missing folder gives a message that names it but
                                                                              ' does not say the program was placed.
                                                                              c.txtLocation.Text = folder & "-missing"
                                                                              missing = UI.Messages(Sub() c.btnCreate.PerformClick())
                                                                              ' The cursor is read after the failed copy and must
                                                                              ' be back to the default.
                                                                              cursor = c.Cursor
                                                                              ' The program's own folder is refused with a message
                                                                              ' of its own.
                                                                              c.txtLocation.Text = Application.StartupPath
                                                                              own = UI.Messages(Sub() c.btnCreate.PerformClick())
                                                                          End Sub))
               End Sub)
        Assert.Equal("You must first select a location.", Assert.Single(refusal))
        Assert.Equal("PubAssist has been placed in " & folder, Assert.Single(placed))
        Assert.Equal(File.ReadAllBytes(Application.ExecutablePath), File.ReadAllBytes(program))
        Assert.Contains(folder & "-missing", Assert.Single(missing))
        Assert.DoesNotContain("has been placed", missing(0))
        Assert.Equal(Cursors.Default, cursor)
        Assert.Equal("PubAssist already runs from " & Application.StartupPath, Assert.Single(own))
        Assert.Equal(length, New FileInfo(Application.ExecutablePath).Length)
    End Sub
End Class
