''' <summary>
''' Checks what the main form shows on opening: its profile list and version label when profiles.xml
''' exists, and a single warning when it does not.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainFormListsTheProfilesOfProfilesXml()
        UI.WriteProfiles({"UserGuide", "/docs/src", "/docs/stg", "/docs/prod"}, {"AdminGuide", "/a/src", "/a/stg", "/a/prod"})
        UI.Run(Sub()
                   Dim messages = UI.Messages(Sub() UI.ShowMain())
                   Dim main = Global.PubAssist.My.MyProject.Forms.frmPubAssist
                   Assert.Empty(messages)
                   ' Each row is the profile name and the fourth column, production; they come out
                   ' sorted by name, although UserGuide was written first.
                   Dim rows = main.lstProfiles1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "|" & i.SubItems(3).Text).ToList()
                   Assert.Equal({"AdminGuide|/a/prod", "UserGuide|/docs/prod"}, rows)
                   Assert.Equal("Current Version: " & GetType(PubAssist.frmPubAssist).Assembly.GetName().Version.ToString(), main.ToolStripStatusLabel1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub WithoutProfilesXmlTheMainFormSaysItIsMissing()
        ' Earlier tests leave profiles.xml behind, so it is deleted to make the warning appear.
        File.Delete(Path.Combine(UI.AppData, "profiles.xml"))
        UI.Run(Sub()
                   Dim messages = UI.Messages(Sub() UI.ShowMain())
                   Assert.Single(messages)
                   Assert.StartsWith("The Profiles.xml file is not in the expected location.", messages(0))
               End Sub)
    End Sub
End Class
