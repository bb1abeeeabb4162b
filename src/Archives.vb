' Shows the archive folder named in the user settings as a dialog. On load it creates that folder
' if absent, lists each top-level file with its size in whole KB and its creation time, and shows
' a file count and a total size in MB. The delete button sends every file in the folder and its
' subfolders to the Recycle Bin and then rebuilds the same listing and totals. Clicking a column
' header installs a ListViewItemComparer for that column index and sorts. Other handlers lay out
' controls on resize, open the folder or the help page, and close the dialog.
Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Public Class Archives
    ''' <summary>
    ''' Opened by both the Screen Help menu item and the title-bar help button.
    ''' </summary>
    Public ViewArchivesScreenHelp As String = "https://documentation.example/Help/InfoDev_Tools/PubAssist/webhelp/Screens_ViewArchives.html"

    Private Sub Archives_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any error jumps to ErrorHandler, where numbers 0 and 20 resume at the next statement and
        ' any other is shown in a message box with its number and description.
        On Error GoTo ErrorHandler
        AddHandler lvArchives.ColumnClick, AddressOf lvArchives_ColumnClick

        Dim strMyDocuments As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        Dim strXMLZipFolder As String = My.Settings.UserZipLocation
        ' Creating the folder first means the GetFiles calls below read an empty folder rather
        ' than a missing one.
        If Not Directory.Exists(strXMLZipFolder) Then
            Directory.CreateDirectory(strXMLZipFolder)
        End If

        'direct user to current archives location and display previous archives
        lblArchives.Text = "Previous Publishing Assistant archives located in:  " & vbNewLine & strXMLZipFolder

        Dim fi As IO.FileInfo

        Dim lvwItem As ListViewItem
        With lvArchives
            .View = View.Details
            .Items.Clear()
            .Columns.Clear()
            .Columns.Add("Name", 425, HorizontalAlignment.Left)
            .Columns.Add("Size (KB)", 50, HorizontalAlignment.Left)
            .Columns.Add("Date Modified", 120, HorizontalAlignment.Left)
        End With
        Dim ArchiveFolder = New DirectoryInfo(strXMLZipFolder)
        Dim allArchiveFiles As IO.FileInfo() = ArchiveFolder.GetFiles()
        ' Only files directly in the folder are listed; subfolders are not descended into.
        For Each fi In allArchiveFiles
            lvwItem = lvArchives.Items.Add(fi.Name)

            'divide by 1024 for KB (Kilobytes), rounded up
            lvwItem.SubItems.Add((fi.Length + 1023) \ 1024)
            ' The Date Modified column holds the creation time as text, which the comparer parses
            ' back with CDate when sorting column 2.
            lvwItem.SubItems.Add(fi.CreationTime)
        Next
        Me.Icon = My.Resources.PubAssist

        lblNumberOfFiles.Text = "Total number of files: " & Directory.GetFiles(strXMLZipFolder, "*.*").Count.ToString

        'find and display total size of archives
        Dim TotalSize As Long
        ' Sums the byte lengths of the same top-level files; a Long holds totals well beyond 2 GB.
        Dim dirInfo As New System.IO.DirectoryInfo(strXMLZipFolder)
        Dim fileInfo As System.IO.FileInfo
        For Each fileInfo In dirInfo.GetFiles()
            TotalSize += fileInfo.Length
        Next
        'convert to megabytes for display
        lblTotalSize.Text = "Total size of archives: " & BytesToMegabytes(TotalSize).ToString & " MB"

        Me.CenterToParent()

ErrorHandler:
        Select Case Err.Number
            Case 0, 20
                Resume Next
            Case Else
                MsgBox("Error # " & Err.Number.ToString & ": " & Err.Description)
        End Select
    End Sub
    ''' <summary>
    ''' Formats the megabyte value to two decimals with grouping and converts the text back to
    ''' Double, so trailing zeros are lost when shown: 1,572,864 bytes gives 1.5 and 5,242,880 bytes
    ''' gives 5.
    ''' </summary>
    Public Function BytesToMegabytes(ByVal Bytes As Double) As Double
        Dim sAns As Double
        sAns = Format(Bytes / 1024 / 1024, "###,###,##0.00")
        Return sAns
    End Function

    Private Sub Archives_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        'resize listview
        lvArchives.Size = New Size(New Point((Me.Width - 40), (Me.Height - 170)))
        btnDeleteAllArchives.Size = New Size(155, 31)
        btnDeleteAllArchives.Top = (Me.Height - 85)
        btnOpenArchiveLocation.Top = (Me.Height - 85)
        ' Places the open-location button 188 pixels right of the delete button's left edge, clear
        ' of that button's fixed 155-pixel width.
        btnOpenArchiveLocation.Left = btnDeleteAllArchives.Left + 188
        lblNumberOfFiles.Top = (Me.Height - 85)
        lblTotalSize.Top = (Me.Height - 65)

    End Sub

    Private Sub btnDeleteAllArchives_Click(sender As Object, e As EventArgs) Handles btnDeleteAllArchives.Click

        ' The wait cursor stays until the listing has been rebuilt at the end of this handler.
        Me.Cursor = Cursors.WaitCursor

        ' The folder that Load lists.
        Dim strXMLZipFolder As String = My.Settings.UserZipLocation

        ' Deletion searches all subfolders, while the listing shows only top-level files; each
        ' file goes to the Recycle Bin and only error dialogs are shown.
        For Each xmlzipfile As String In My.Computer.FileSystem.GetFiles _
                (strXMLZipFolder,
                 FileIO.SearchOption.SearchAllSubDirectories,
                 "*.*")
            'Delete() files
            My.Computer.FileSystem.DeleteFile(xmlzipfile,
                                            UIOption.OnlyErrorDialogs,
                                            RecycleOption.SendToRecycleBin)
        Next

        ' The list, count and size labels are rebuilt the way Load builds them, so they show
        ' whatever remains in the folder after deletion.
        With lvArchives
            .View = View.Details
            .Items.Clear()
            .Columns.Clear()
            .Columns.Add("Name", 200, HorizontalAlignment.Left)
            .Columns.Add("Size (KB)", 50, HorizontalAlignment.Left)
            .Columns.Add("Date Modified", 120, HorizontalAlignment.Left)
        End With

        'Get the list of the files
        Dim fi As FileInfo

        Dim dir As New System.IO.DirectoryInfo(strXMLZipFolder)
        Dim allArchiveFiles As System.IO.FileInfo() = dir.GetFiles()
        Dim lvwItem As ListViewItem
        For Each fi In allArchiveFiles
            lvwItem = lvArchives.Items.Add(fi.Name)
            ' Rounded up to whole KB: 2,048 bytes shows 2, 2,049 shows 3 and an empty file shows 0.
            lvwItem.SubItems.Add((fi.Length + 1023) \ 1024)
            lvwItem.SubItems.Add(fi.CreationTime)
        Next

        lblNumberOfFiles.Text = "Total number of files: " & Directory.GetFiles(strXMLZipFolder, "*.*").Count.ToString

        'find and display total size of archives
        Dim TotalSize As Long
        Dim dirInfo As New System.IO.DirectoryInfo(strXMLZipFolder)
        Dim fileInfo As System.IO.FileInfo
        For Each fileInfo In dirInfo.GetFiles()
            TotalSize += fileInfo.Length
        Next
        'convert to megabytes for display
        lblTotalSize.Text = "Total size of archives: " & BytesToMegabytes(TotalSize).ToString & " MB"

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnOpenArchiveLocation_Click(sender As Object, e As EventArgs) Handles btnOpenArchiveLocation.Click
        ' Starting a folder path opens it in the shell's file browser; the dialog then closes.
        System.Diagnostics.Process.Start(My.Settings.UserZipLocation)
        Me.Close()

    End Sub

    Private Sub lvArchives_ColumnClick(sender As Object, e As ColumnClickEventArgs) _
        Handles lvArchives.ColumnClick
        ' Set a ListViewItemSorter to sort the ListView.
        Me.lvArchives.ListViewItemSorter = New ListViewItemComparer(e.Column)

        ' Sort the ListView using ListViewItemComparer.
        Me.lvArchives.Sort()
    End Sub

    Private Sub lvArchives_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvArchives.SelectedIndexChanged
    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem.Click
        ' Closing ends the dialog; under Mono a hidden modal dialog would keep the main form disabled.
        Me.Close()
    End Sub

    Private Sub ScreenHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles ScreenHelpToolStripMenuItem.Click
        Process.Start(ViewArchivesScreenHelp)
    End Sub

    Private Sub Archives_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the dialog just as the Close menu item does.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub Archives_HelpButtonClicked(sender As Object, e As System.ComponentModel.CancelEventArgs) _
        Handles Me.HelpButtonClicked
        Process.Start(ViewArchivesScreenHelp)
    End Sub
End Class

' Implements the manual sorting of items by columns.
Class ListViewItemComparer
    Implements IComparer
    ''' <summary>
    ''' Zero-based index of the subitem compared: 0 is the name, 1 the KB size and 2 the date.
    ''' </summary>
    Private col As Integer
    Public Sub New()
        col = 0
    End Sub
    Public Sub New(ByVal column As Integer)
        col = column
    End Sub

    Public Function Compare(x As Object, y As Object) As Integer _
        Implements System.Collections.IComparer.Compare
        ' Sizes sort as numbers and dates as dates; names sort as text. Each click sorts
        ' ascending; there is no toggle.
        Dim a As String = CType(x, ListViewItem).SubItems(col).Text, b As String = CType(y, ListViewItem).SubItems(col).Text
        ' Size text holds whole numbers, so CLng compares them numerically; 9 sorts before 10,
        ' which a text compare would reverse.
        If col = 1 Then Return CLng(a).CompareTo(CLng(b))
        If col = 2 Then Return CDate(a).CompareTo(CDate(b))
        ' Any other column falls back to a culture-sensitive string compare.
        Return [String].Compare(a, b)
    End Function 'Compare
End Class 'ListViewItemComparer
