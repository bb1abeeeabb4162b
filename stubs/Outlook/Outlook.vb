' Stand-in for Outlook, a host program that is not here: only the members that PubAssist calls.
' In place of Outlook's window, Display and Send write the message to standard output.
Namespace Microsoft.Office.Interop.Outlook

    Public Enum OlItemType
        olMailItem = 0
    End Enum

    Public Enum OlImportance
        olImportanceLow = 0
        olImportanceNormal = 1
        olImportanceHigh = 2
    End Enum

    Public Class Application
        ''' <summary>
        ''' Ignores ItemType and always gives a MailItem; Outlook creates the requested item type.
        ''' </summary>
        Public Function CreateItem(ItemType As OlItemType) As Object
            Return New MailItem()
        End Function
    End Class

    Public Class Attachments
        Friend ReadOnly Files As New System.Collections.Generic.List(Of String)

        Public Function Add(Source As Object, Optional Type As Object = Nothing, Optional Position As Object = Nothing,
                            Optional DisplayName As Object = Nothing) As Object
            ' Records only Source's text and ignores the rest, then returns Source rather than an
            ' Attachment as Outlook does.
            Files.Add(Source.ToString())
            Return Source
        End Function
    End Class

    Public Class _MailItem
        Public Property Subject As String = ""
        Public Property Body As String = ""
        Public Property HTMLBody As String = ""
        Public Property [To] As String = ""
        Public Property CC As String = ""
        Public Property Importance As OlImportance = OlImportance.olImportanceNormal
        Public ReadOnly Property Attachments As New Attachments

        Public Sub Display(Optional Modal As Object = Nothing)
            Write()
        End Sub

        Public Sub Send()
            Write()
        End Sub

        Private Sub Write()
            Console.WriteLine("To: " & [To])
            Console.WriteLine("CC: " & CC)
            Console.WriteLine("Subject: " & Subject)
            Console.WriteLine("Importance: " & Importance.ToString())
            For Each file As String In Attachments.Files
                Console.WriteLine("Attachment: " & file)
            Next
            Console.WriteLine()
            Console.WriteLine(If(HTMLBody <> "", HTMLBody, Body))
            Console.Out.Flush()
        End Sub
    End Class

    Public Class MailItem
        Inherits _MailItem
    End Class
End Namespace
