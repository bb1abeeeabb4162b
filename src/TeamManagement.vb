' Keeps a list of teams, each a name and an email address, in a two-column list view and mirrors
' it to teams.xml in the user's application data folder. Loading fills the list from that file.
' Every add, delete or clear changes the list first and then calls SaveTeamsToXML, which rewrites
' the whole file from the list, so between saves the list view holds the current data. Backup
' copies teams.xml to a chosen folder under a fixed name. Restore reads a chosen file into the
' list and only then copies it over teams.xml. The file holds a Teams root with Team elements,
' each having Name and Email children.
Imports System.ComponentModel
Imports System.IO
Imports System.Xml

Public Class TeamManagement
    Public TeamManagementHelp As String = "https://help.example/Help/SelvoTix_Tools/PubAssist/webhelp/Screens_TeamManagement.html"

    Private Sub TeamManagement_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        On Error GoTo ErrorHandler

        Me.Icon = My.Resources.PubAssist

        ' A width of -2 sizes each column to its header text.
        lvTeam.Columns.Add("Team Name", -2, System.Windows.Forms.HorizontalAlignment.Left)
        lvTeam.Columns.Add("Team Email", -2, System.Windows.Forms.HorizontalAlignment.Left)
        lvTeam.View = System.Windows.Forms.View.Details
        lvTeam.LabelEdit = True
        lvTeam.AllowColumnReorder = True
        lvTeam.FullRowSelect = True
        lvTeam.GridLines = True
        ' With ascending sort, rows show and are saved in name order, not in the order they were
        ' added.
        lvTeam.Sorting = System.Windows.Forms.SortOrder.Ascending

        ' Every method that reads or writes the stored list builds this same path.
        Dim XMLPath As String = Application.UserAppDataPath & "\teams.xml"

        If File.Exists(XMLPath) Then
            Dim theTeams As New XmlDocument()
            theTeams.Load(XMLPath)
            ' The path is relative to the document, so only Team children of a Teams root match; a
            ' file with any other root yields no nodes and an empty list.
            Dim TeamsNodes As XmlNodeList = theTeams.SelectNodes("Teams/Team")
            ' loop through Teams in xml file and assign nodes to variables

            For Each theTeam As XmlNode In TeamsNodes
                Dim TeamName As String
                Dim TeamEmail As String
                ' A Team without a Name or Email child gets an empty cell, so that the next save
                ' keeps it and the teams after it.
                TeamName = theTeam.SelectSingleNode("Name")?.InnerText
                TeamEmail = theTeam.SelectSingleNode("Email")?.InnerText
                lvTeam.Items.Add(New ListViewItem(New String() {TeamName, TeamEmail}))
            Next
        Else
        End If

        CenterToParent()

        Exit Sub

ErrorHandler:
        ' Error codes 0 and 20 resume at the statement after the one that failed. Any other code
        ' shows its number and description and ends the load, keeping the rows already added.
        Select Case Err.Number
            Case 0, 20
                Resume Next
        End Select

        MsgBox(Err.Number.ToString & ": " & Err.Description)

    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click

        ' Only the exact placeholder strings are rejected, and Or evaluates both tests. An empty
        ' box passes and is saved as an empty cell.
        If txtTeamName.Text = "Enter team name" Or txtTeamEmail.Text = "Enter team email address" Then
            MsgBox("You must enter a team name and team email address.")
        Else
            ' Only the name and the email text reach the file; the image index and the checked
            ' state are not saved.
            Dim newItem As ListViewItem = New ListViewItem(txtTeamName.Text, 0)
            newItem.Checked = True
            newItem.SubItems.Add(txtTeamEmail.Text)
            lvTeam.Items.AddRange(New System.Windows.Forms.ListViewItem() {newItem})
            ' The save happens before the boxes go back to their placeholders, so the new team is
            ' on disk at once.
            SaveTeamsToXML(Application.UserAppDataPath & "\teams.xml")
            txtTeamName.Text = "Enter team name"
            txtTeamEmail.Text = "Enter team email address"
        End If

    End Sub

    ''' <summary>
    ''' The location is converted with ToString and the file is overwritten. Each row is read
    ''' through SubItems(1), so every row needs both columns, as rows made by load, add and restore
    ''' have. For example, two rows give a Teams root holding two Team elements.
    ''' </summary>
    Public Sub SaveTeamsToXML(ByVal loc As Object)
        ' create xmlwriter settings to format the xml file with indents
        Dim FormatXML As New XmlWriterSettings
        FormatXML.Indent = True

        ' use xmlwriter with the settings to overwrite the xml
        Using xmlnew As XmlWriter = XmlWriter.Create(loc.ToString, FormatXML)
            ' write a new teams xml file with data from listview
            xmlnew.WriteStartDocument()
            xmlnew.WriteStartElement("Teams")

            ' loop through listview
            For k As Integer = 0 To lvTeam.Items.Count - 1
                xmlnew.WriteStartElement("Team")
                xmlnew.WriteElementString("Name", lvTeam.Items(k).SubItems(0).Text)
                xmlnew.WriteElementString("Email", lvTeam.Items(k).SubItems(1).Text)
                xmlnew.WriteEndElement()
            Next

            ' An empty list still writes an empty Teams root. Leaving the Using block disposes the
            ' writer, which writes the file out.
            xmlnew.WriteEndElement()
            xmlnew.WriteEndDocument()
        End Using
    End Sub


    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub btnDeleteTeam_Click(sender As Object, e As EventArgs) Handles btnDeleteTeam.Click
        For Each rItem As ListViewItem In lvTeam.SelectedItems
            lvTeam.Items.Remove(rItem)
        Next
        ' The save runs once, after all selected rows are gone.
        SaveTeamsToXML(Application.UserAppDataPath & "\teams.xml")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Removes every team and saves, leaving teams.xml with an empty Teams root.
        lvTeam.Items.Clear()
        SaveTeamsToXML(Application.UserAppDataPath & "\teams.xml")
    End Sub

    Private Sub BackupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackupToolStripMenuItem.Click
        Dim XMLPath As String = Application.UserAppDataPath & "\teams.xml"

        Dim backDir As New FolderBrowserDialog
        With backDir
            .ShowNewFolderButton = True
            .Description = "Select a folder in which to store the Team Backup"
            .SelectedPath = "C:\"
        End With

        ' The file is checked before the folder dialog opens, so nothing is asked for when there
        ' is nothing to copy.
        If Not File.Exists(XMLPath) Then
            MsgBox("There is no Teams.xml file the expected location.", MsgBoxStyle.Exclamation, "Missing Teams.xml")
        ElseIf backDir.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The backup always has the same name, and True replaces an earlier backup in that
            ' folder.
            My.Computer.FileSystem.CopyFile(XMLPath, backDir.SelectedPath + "\PubAssistEmailTeams.xml", True)

            MsgBox("Teams successfully backed up to:  " & backDir.SelectedPath, MsgBoxStyle.OkOnly, "SelvoTix PubAssist")
        End If
    End Sub

    Private Sub RestoreToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RestoreToolStripMenuItem.Click
        ' A file that cannot be read as teams puts the list back as it was; teams.xml is untouched.
        On Error GoTo ErrorHandler
        ' Snapshot of the current rows, so the error handler can put them back if the restore
        ' fails partway.
        Dim previousTeams As ListViewItem() = lvTeam.Items.Cast(Of ListViewItem).ToArray()

        With OpenFileDialog1
            .Title = "Please select a previous Teams backup."
            .InitialDirectory = "C:\"
            .FileName = "PubAssistEmailTeams.xml"
            .Filter = "PubAssist Teams (PubAssistEmailTeams.xml)|PubAssistEmailTeams.xml|xml files (*.xml)|*.xml|All files (*.*)|*.*"
        End With

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then

            ' Clear removes the columns as well as the rows, which is why both columns are added
            ' again.
            lvTeam.Clear()

            With lvTeam
                .Columns.Add("Team Name", -2, System.Windows.Forms.HorizontalAlignment.Left)
                .Columns.Add("Team Email", -2, System.Windows.Forms.HorizontalAlignment.Left)
            End With

            Dim XMLPath As String = OpenFileDialog1.FileName

            If File.Exists(XMLPath) Then
                Dim theTeams As New XmlDocument()
                theTeams.Load(XMLPath)
                Dim TeamsNodes As XmlNodeList = theTeams.SelectNodes("Teams/Team")
                ' loop through Teams in xml file and assign nodes to variables

                For Each theTeam As XmlNode In TeamsNodes
                    Dim TeamName As String
                    Dim TeamEmail As String
                    ' Without the null-conditional used in the load, a Team lacking Name or Email
                    ' throws. Control then jumps to the handler before the copy runs.
                    TeamName = theTeam.SelectSingleNode("Name").InnerText
                    TeamEmail = theTeam.SelectSingleNode("Email").InnerText
                    lvTeam.Items.Add(New ListViewItem(New String() {TeamName, TeamEmail}))
                Next
                ' Once read, the chosen file replaces the stored list, so the saved file matches
                ' what the list view shows after the restore.
                My.Computer.FileSystem.CopyFile(OpenFileDialog1.FileName, Application.UserAppDataPath & "\teams.xml", True)
            Else
                MsgBox("There is no Teams.xml file the expected location.", MsgBoxStyle.Exclamation, "Missing Teams.xml")
            End If
        End If
        Exit Sub

ErrorHandler:
        ' The snapshot replaces any partly restored rows, and teams.xml keeps its old contents
        ' because the copy never ran.
        lvTeam.Items.Clear()
        lvTeam.Items.AddRange(previousTeams)
        MsgBox(Err.Number.ToString & ": " & Err.Description)

    End Sub

    Private Sub TeamManagement_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        ' Escape closes the form the same way OK does.
        If e.KeyCode = Keys.Escape Then Me.Close()

    End Sub


    Private Sub TeamManagement_HelpButtonClicked(sender As Object, e As CancelEventArgs) Handles Me.HelpButtonClicked
        ' Process.Start passes the help address to the system's default handler.
        System.Diagnostics.Process.Start(TeamManagementHelp)
    End Sub
End Class
