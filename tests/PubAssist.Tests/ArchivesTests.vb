''' <summary>
''' Drives the archive viewer through the main form's View Archives menu item. It checks the
''' viewer's list, totals, size sort and delete-all button against zip files the tests write to
''' disk. TwoArchives prepares the default folder, and Rows turns the list view into name-and-size
''' strings for comparing.
''' </summary>
Public Class ArchivesTests

    ''' <summary>Empties the default archive folder and puts two zips of known sizes in it.</summary>
    Private Shared Function TwoArchives() As String
        Dim folder = Path.Combine(UI.Documents, "PubAssist Archives")
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        ' The array bound is 10 * 1024 - 1, so the file gets 10240 zero bytes and is listed as 10
        ' in the size column. The next file gets 2048 bytes and is listed as 2.
        File.WriteAllBytes(Path.Combine(folder, "Big_1.zip"), New Byte(10 * 1024 - 1) {})
        File.WriteAllBytes(Path.Combine(folder, "Small_1.zip"), New Byte(2 * 1024 - 1) {})
        ' Left empty, so the viewer lists the default folder filled above, as the first test
        ' expects.
        Global.PubAssist.My.MySettings.Default.UserZipLocation = ""
        UI.WriteProfiles()
        Return folder
    End Function

    Private Shared Function Rows(view As ListView) As String()
        Return view.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " " & i.SubItems(1).Text).ToArray()
    End Function

    <Fact>
    Public Sub ViewArchivesListsTheZipsWithTotalsAndSortsByAColumn()
        TwoArchives()
        Dim listed As String() = Nothing, sorted As String() = Nothing, count = "", total = ""
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   UI.Answering(Sub() main.ViewArchivesToolStripMenuItem1.PerformClick(),
                                UI.WhenReady(Of PubAssist.Archives)(Function(a) True,
                                                                    Sub(a)
                                                                        listed = Rows(a.lvArchives)
                                                                        count = a.lblNumberOfFiles.Text
                                                                        total = a.lblTotalSize.Text
                                                                        ' OnColumnClick is protected, so it is called by
                                                                        ' reflection to raise ColumnClick for the size
                                                                        ' column, as a header click would.
                                                                        Dim columnClick = GetType(ListView).GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                                                        columnClick.Invoke(a.lvArchives, {New ColumnClickEventArgs(1)})
                                                                        sorted = Rows(a.lvArchives)
                                                                    End Sub))
               End Sub)
        ' The order of the first listing is not asserted; the rows are sorted by text before
        ' comparing.
        Assert.Equal({"Big_1.zip 10", "Small_1.zip 2"}, listed.OrderBy(Function(r) r))
        Assert.Equal("Total number of files: 2", count)
        ' 10240 + 2048 = 12288 bytes, about 0.0117 MB, shown to two decimals as 0.01.
        Assert.Equal("Total size of archives: 0.01 MB", total)
        ' The size column sorts as numbers: 2 before 10.
        Assert.Equal({"Small_1.zip 2", "Big_1.zip 10"}, sorted)
    End Sub

    <Fact>
    Public Sub SendAllToRecycleBinEmptiesTheArchivesAndTheList()
        Dim defaultFolder = TwoArchives()
        ' Copies the two zips to another folder and points UserZipLocation there, so the delete
        ' can be seen to act only on that folder.
        Dim folder = UI.NewFolder("chosen")
        For Each zip In Directory.GetFiles(defaultFolder)
            File.Copy(zip, Path.Combine(folder, Path.GetFileName(zip)))
        Next
        Global.PubAssist.My.MySettings.Default.UserZipLocation = folder
        Dim listed As String() = Nothing, remaining As String() = Nothing, count = ""
        UI.Run(Sub()
                   Dim main = UI.ShowMain()
                   UI.Answering(Sub() main.ViewArchivesToolStripMenuItem1.PerformClick(),
                                UI.WhenReady(Of PubAssist.Archives)(Function(a) True,
                                                                    Sub(a)
                                                                        listed = Rows(a.lvArchives)
                                                                        a.btnDeleteAllArchives.PerformClick()
                                                                        remaining = Rows(a.lvArchives)
                                                                        count = a.lblNumberOfFiles.Text
                                                                    End Sub))
               End Sub)
        ' Reset before the asserts, so a failing assert still leaves the default location in place
        ' for later tests.
        Global.PubAssist.My.MySettings.Default.UserZipLocation = ""
        Assert.Equal(2, listed.Length)
        Assert.Empty(remaining)
        Assert.Equal("Total number of files: 0", count)
        Assert.Empty(Directory.GetFiles(folder))
        ' The default folder's two zips remain, so delete-all acted on UserZipLocation alone.
        Assert.Equal(2, Directory.GetFiles(defaultFolder).Length)
    End Sub
End Class
