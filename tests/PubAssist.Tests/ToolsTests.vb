Public Class ToolsTests

    <Fact>
    Public Sub CheckForUpdateFromTheStatusBarFindsTheLatestVersion()
        UI.WriteProfiles()
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   main.ToolStripStatusLabel2.PerformClick()
                   UI.WaitUntil(Function() main.ToolStripStatusLabel2.Text = "You have the latest version!")
                   Assert.False(main.ToolStripProgressBar1.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub CreatePortableCopiesTheProgramOrAsksForALocation()
        UI.WriteProfiles()
        Dim folder = UI.NewFolder("portable")
        Dim program = Path.Combine(folder, Path.GetFileName(Application.ExecutablePath))
        File.WriteAllText(program, "an earlier copy")
        Dim refusal As List(Of String) = Nothing, placed As List(Of String) = Nothing
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   UI.Answering(Sub() main.CreatePortableVersionToolStripMenuItem.PerformClick(),
                                UI.WhenReady(Of PubAssist.CreatePortable)(Function(c) True,
                                                                          Sub(c)
                                                                              refusal = UI.Messages(Sub() c.btnCreate.PerformClick())
                                                                              c.txtLocation.Text = folder
                                                                              placed = UI.Messages(Sub() c.btnCreate.PerformClick())
                                                                          End Sub))
               End Sub)
        Assert.Equal("You must first select a location.", Assert.Single(refusal))
        Assert.Equal("PubAssist has been placed in " & folder, Assert.Single(placed))
        Assert.Equal(File.ReadAllBytes(Application.ExecutablePath), File.ReadAllBytes(program))
    End Sub
End Class
