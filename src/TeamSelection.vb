' Keeps a saved list of team names and email addresses, lets the user pick a team, a header image
' and publishing options, then opens a prefilled Outlook HTML message announcing a publication.
' Teams persist in teams.xml under the user's application data folder: the load handler reads that
' file into lvTeam, and adding or deleting a team rewrites the whole file from the list through
' SaveTeamsToXML. Choices reach the message through fields on frmPubAssist: selecting a row sets
' SelectedTeam and TeamEmail, the header combo sets HeaderSelection, and CreateMailItem reads all
' three when OK is clicked.
Imports System.Text
Imports System.Xml
Imports System.Xml.XPath
Imports System.IO
Imports System.Collections.Generic

Imports System.Windows.Forms
Imports Outlook = Microsoft.Office.Interop.Outlook

Public Class TeamSelection
    Public TeamSelectionHelp As String = "https://docs.example/Help/InfoDev_Tools/PubAssist/webhelp/Screens_EmailConfiguration.html"

    Private Sub TeamSelection_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.PubAssist
        ' Setting the index raises comboHeaderType_SelectedIndexChanged when the index actually
        ' changes, so the preview image and frmPubAssist.HeaderSelection start on the second
        ' header.
        comboHeaderType.SelectedIndex = 1


        'Add Columns and set column heading properties.
        lvTeam.Columns.Add("Team Name", -2, HorizontalAlignment.Left)
        ' A width of -2 makes the ListView size each column to fit its heading text.
        lvTeam.Columns.Add("Team Email", -2, HorizontalAlignment.Left)

        'Display items in a multicolumn list with column headings.
        lvTeam.View = View.Details
        'Allow the user to edit item text.
        lvTeam.LabelEdit = True
        'Allow the user to rearrange columns.
        lvTeam.AllowColumnReorder = True
        'Select the item and subitems when selection is made.
        lvTeam.FullRowSelect = True
        'Display grid lines.
        lvTeam.GridLines = True
        'Sort the items in the list in ascending order.
        lvTeam.Sorting = SortOrder.Ascending


        ' btnAdd_Click and btnDeleteTeam_Click build this same path when saving, so all three must
        ' agree for saved teams to reload.
        Dim teamPath = Application.UserAppDataPath + "\teams.xml"

        If File.Exists(teamPath) Then
            Dim xmlTeamData As New XmlDocument()
            ' With no resolver, Load does not fetch any DTD or external entity the file refers to.
            xmlTeamData.XmlResolver = Nothing
            xmlTeamData.Load(teamPath)

            Dim xmlTeamDataList As XmlNodeList
            ' Only Team elements directly under a root Teams element are read; a file with any
            ' other root gives an empty list and no teams, not an error.
            xmlTeamDataList = xmlTeamData.SelectNodes("Teams/Team")

            For Each xn As XmlNode In xmlTeamDataList
                ' A Team element without a Name or Email child gets an empty cell, so that the next
                ' save keeps it and the teams after it.
                Dim teamName As String = xn.SelectSingleNode("Name")?.InnerText
                Dim teamEmail As String = xn.SelectSingleNode("Email")?.InnerText

                lvTeam.Items.Add(New ListViewItem(New String() {teamName, teamEmail}))
            Next xn
        End If

        ' The two checks exclude each other; any other PublishingTo value leaves all three check
        ' boxes as the designer set them.
        If My.Settings.PublishingTo = "staging" Then
            chkPublishedToStaging.Checked = True
            chkIncludeCredentials.Checked = True
            chkPublishedToProduction.Checked = False
        End If
        If My.Settings.PublishingTo = "production" Then
            chkPublishedToStaging.Checked = False
            chkIncludeCredentials.Checked = False
            chkPublishedToProduction.Checked = True
        End If
        CenterToParent()
    End Sub
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' The placeholder texts serve as the "empty" marker, so blank boxes pass this check and
        ' add a team with an empty name or email.
        If txtTeamName.Text = "Enter team name" Or txtTeamEmail.Text = "Enter team email address" Then
            MsgBox("You must enter a team name and team email address.")
            Exit Sub
        End If

        Dim lvi As New ListViewItem(txtTeamName.Text, 0)
        lvi.Checked = True
        lvi.SubItems.Add(txtTeamEmail.Text)

        ' With ascending sorting the new item is placed alphabetically by name rather than at the
        ' end, and the save that follows writes the items in that displayed order.
        lvTeam.Items.AddRange(New ListViewItem() {lvi})
        SaveTeamsToXML(Application.UserAppDataPath + "\teams.xml")
        txtTeamName.Text = "Enter team name"
        txtTeamEmail.Text = "Enter team email address"

    End Sub

    ''' <summary>
    ''' The message is built from the frmPubAssist fields as they stand, so the recipient and team
    ''' name come from the last row selected or from whatever those fields held before.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        CreateMailItem()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub CreateMailItem()

        Dim ol As New Outlook.Application()
        ' A new Outlook application object is created for each message; the item is only displayed
        ' here, so sending is left to the user.
        Dim myItem As Outlook._MailItem = ol.CreateItem(Outlook.OlItemType.olMailItem)

        Dim uName As String = My.Settings.StagingUserName
        Dim uPassword As String = My.Settings.StagingPassword

        Dim stBuilder As New StringBuilder

        stBuilder.Append("<table width='600px' style='border-collapse: collapse' cellpadding='0' cellspacing='0' rules='rows' frame='vsides' style='font-family:Segoe UI Light; font-size:12px;'>")

        'Header
        If frmPubAssist.HeaderSelection = 0 Then
            ' Values 0 to 4 match the combo indexes set in comboHeaderType_SelectedIndexChanged;
            ' any other value leaves the table with no header row.
            stBuilder.Append("<tr><td><p><img width='600' height='81' src='https://docs.example/Help/resources/img/InfoDev/headers/DITA-XMLNotification.png' /></p></td></tr>")
        ElseIf frmPubAssist.HeaderSelection = 1 Then
            stBuilder.Append("<tr><td><p><img width='600' height='81' src='https://docs.example/Help/resources/img/InfoDev/headers/PublicationUpdate.png' /></p></td></tr>")
        ElseIf frmPubAssist.HeaderSelection = 2 Then
            stBuilder.Append("<tr><td><p><img width='600' height='81' src='https://docs.example/Help/resources/img/InfoDev/headers/RequestForReview.png' /></p></td></tr>")
        ElseIf frmPubAssist.HeaderSelection = 3 Then
            stBuilder.Append("<tr><td><p><img width='600' height='81' src='https://docs.example/Help/resources/img/InfoDev/headers/TeamCommunication.png' /></p></td></tr>")
        ElseIf frmPubAssist.HeaderSelection = 4 Then
            stBuilder.Append("<tr><td><p><img width='600' height='81' src='https://docs.example/Help/resources/img/InfoDev/headers/VasontConnumincation.png' /></p></td></tr>")
        End If

        'Title bar
        stBuilder.Append("<tr><td style='background-color:rgb(59,118,181); color:white; padding:5px' width='600' nowrap='nowrap' valign='top'><p align='center'><strong>Online Documentation Published</strong></p></td></tr>")

        'Message
        stBuilder.Append("<tr><td width='600' valign='top' style='font-family:Arial; font-size:9px; padding: 5px; border:1px solid #000;'><p align='center'><strong>This communication is being sent to all ")
        stBuilder.Append(frmPubAssist.SelectedTeam)
        stBuilder.Append(" members.</strong></p></td></tr>")
        'Body
        stBuilder.Append("<tr><td width='600' valign='top' style='padding:5px; border:1px solid #000;'><p>The <i>")
        stBuilder.Append(frmPubAssist.ProfileName)
        stBuilder.Append("</i> has been published to ")
        stBuilder.Append(My.Settings.PublishingTo)
        stBuilder.Append(". Please review here:   </p><p><a href='")
        stBuilder.Append(frmPubAssist.SelectedURL)
        stBuilder.Append("'>")
        stBuilder.Append(frmPubAssist.ProfileName)
        stBuilder.Append("</a></p><p></p>")
        ' Load checks this box for staging and clears it for production, but the user may change
        ' it, so the credentials block follows only the box.
        If Me.chkIncludeCredentials.Checked = True Then
            stBuilder.Append("<span style='font:bold; font-size:14px'>Staging Credentials</span><br/>")
            stBuilder.Append("You will be asked to login to the staging folder. Use the following credentials:<br/>")
            stBuilder.Append("<b>Username: </b>" + uName + "<br/>")
            stBuilder.Append("<b>Password: </b>" + uPassword + "</p>")
        End If
        stBuilder.Append("</td></tr>")


        stBuilder.Append("<tr><td></td></tr></table>")

        myItem.Subject = frmPubAssist.ProfileName + " Published"
        ' To receives the one address taken from the selected row's second column; after a delete
        ' it is an empty string until another row is selected.
        myItem.To = frmPubAssist.TeamEmail
        myItem.CC = ""
        myItem.HTMLBody = stBuilder.ToString
        myItem.Importance = Outlook.OlImportance.olImportanceNormal
        myItem.Display(False)

    End Sub

    ''' <summary>
    ''' Rewrites the file at loc from scratch, one Team element per list item in display order, with
    ''' Name from the first column and Email from the second. loc is untyped and turned into a path
    ''' with ToString; XmlWriter.Create replaces any existing file, so rows removed from the list
    ''' also vanish from disk.
    ''' </summary>
    Sub SaveTeamsToXML(ByVal loc)

        Dim writerSettings As New XmlWriterSettings()
        writerSettings.Indent = True

        Using writer As XmlWriter = XmlWriter.Create(loc.ToString, writerSettings)
            writer.WriteStartDocument()
            writer.WriteStartElement("Teams")

            For i As Integer = 0 To lvTeam.Items.Count - 1
                writer.WriteStartElement("Team")

                writer.WriteElementString("Name", lvTeam.Items(i).SubItems(0).Text)
                writer.WriteElementString("Email", lvTeam.Items(i).SubItems(1).Text)

                writer.WriteEndElement()
            Next

            writer.WriteEndElement()
            writer.WriteEndDocument()
        End Using
    End Sub

    ''' <summary>
    ''' The event also fires when a selection is cleared; the loop then has nothing to visit and the
    ''' frmPubAssist fields keep the last team. With several rows selected, each pass copies the
    ''' first selected row.
    ''' </summary>
    Private Sub lvTeam_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvTeam.SelectedIndexChanged

        For Each lvi As ListViewItem In lvTeam.SelectedItems
            If lvi.Selected Then
                frmPubAssist.SelectedTeam = lvTeam.SelectedItems(0).Text
                frmPubAssist.TeamEmail = lvTeam.SelectedItems(0).SubItems(1).Text
            End If
        Next
    End Sub

    Private Sub btnDeleteTeam_Click(sender As Object, e As EventArgs) Handles btnDeleteTeam.Click
        'Delete any items that are selected in the listview.
        For Each lvi As ListViewItem In lvTeam.SelectedItems
            lvTeam.Items.Remove(lvi)
        Next lvi

        ' The file is rewritten and the shared team fields cleared, so pressing OK next builds a
        ' message with no recipient unless another row is selected.
        SaveTeamsToXML(Application.UserAppDataPath + "\teams.xml")
        frmPubAssist.SelectedTeam = ""
        frmPubAssist.TeamEmail = ""

    End Sub

    Private Sub comboHeaderType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboHeaderType.SelectedIndexChanged

        ' Each case shows the matching preview and stores the index for CreateMailItem; an index
        ' outside 0 to 4, such as -1 when nothing is selected, changes neither.
        Select Case comboHeaderType.SelectedIndex
            Case 0
                picHeaderPreview.Image = My.Resources.DITA_XMLNotification
                frmPubAssist.HeaderSelection = 0
            Case 1
                picHeaderPreview.Image = My.Resources.PublicationUpdate
                frmPubAssist.HeaderSelection = 1
            Case 2
                picHeaderPreview.Image = My.Resources.RequestForReview
                frmPubAssist.HeaderSelection = 2
            Case 3
                picHeaderPreview.Image = My.Resources.TeamCommunication
                frmPubAssist.HeaderSelection = 3
            Case 4
                picHeaderPreview.Image = My.Resources.VasontCommunication
                frmPubAssist.HeaderSelection = 4
        End Select

    End Sub

    Private Sub TeamSelection_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the form without building a message, just as Cancel does.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
