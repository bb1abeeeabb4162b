''' <summary>
''' Holds program-wide values as module members that any form can reach without qualification. The
''' program-string group carries state between forms: the archive-change dialog reads RequestFor,
''' ChangingFromFolder and SelectedArchiveLocation, so callers set them before opening it. A
''' successful change saves SelectedArchiveLocation as the zip-location setting.
''' </summary>
Module GlobalVariables

#Region "Path Variables"
    Property ProfileName As String = ""
    Property SourceLocation As String = ""
    Property StagingLocation As String = ""
    Property ProdLocation As String = ""
#End Region

#Region "Program String Variables"

    Public SelectedArchiveLocation As String = ""
    ''' <summary>
    ''' Only the value "Default" changes the dialog's prompt text.
    ''' </summary>
    Public RequestFor As String = ""
    Public ChangingFromFolder As String = ""
    Public ChangingToFolder As String = ""

#End Region

#Region "Global Variables"

    Property TestString As String = "This is my test string variable."
    Property PubAssistExecutable As String = "https://docs.example/Help/InfoDev/InfoDev_Tools/PubAssist/PubAssistSetup.exe"
    Property ServerVersion As String = "https://docs.example/Help/InfoDev/InfoDev_Tools/PubAssist/version.txt"
    Property FeedbackURL As String = "https://docs.example/Help/Resources/Feedback/application.index.html"
    Property Help_ReleaseNotes As String = "https://docs.example/Help/InfoDev/InfoDev_Tools/PubAssist/ReleaseNotes.html"


#End Region

End Module
