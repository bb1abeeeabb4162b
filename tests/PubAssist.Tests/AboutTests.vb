''' <summary>
''' Runs last (see LastOrderer): once a window with a WebBrowser has closed, Mono's WebBrowser, which
''' has no engine here, fails in every WebBrowser made after it, and each test makes a main form.
''' </summary>
Public Class AboutTests

    <Fact>
    Public Sub AboutShowsTheProgramVersion()
        UI.WriteProfiles()
        Dim about = ""
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   UI.Answering(Sub() main.ReleaseNotesToolStripMenuItem.PerformClick(),
                                UI.WhenReady(Of PubAssist.ReleaseNotes)(Function(r) True, Sub(r) about = r.Controls.Find("txtAbout", True).Single().Text))
               End Sub)
        Assert.Contains("Version " & GetType(PubAssist.frmPubAssist).Assembly.GetName().Version.ToString(), about)
    End Sub
End Class

''' <summary>Orders the test classes so that AboutTests runs last.</summary>
Public Class LastOrderer
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(collections As IEnumerable(Of Xunit.Abstractions.ITestCollection)) As IEnumerable(Of Xunit.Abstractions.ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return collections.OrderBy(Function(c) c.DisplayName.EndsWith(".AboutTests"))
    End Function
End Class
