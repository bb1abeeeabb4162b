''' <summary>
''' Shares path, archive and publish-option state across forms as module fields.
''' </summary>
Module Module1

    Public sourcePath As String
    Public selectedPath As String
    Public startPath As String
    Public SelectedProdFolder As String
    Public SelectedStagingFolder As String
    ''' <summary>
    ''' Captured once when the module initializes, so this value and the stamps below stay the same
    ''' for the whole run.
    ''' </summary>
    Public time As DateTime = DateTime.Now
    Public timeFormat As String = "yyyyMMdd-HHmm"
    Public CurrentDateTime = DateTime.Now.ToString("yyyyMMdd-HHmm")
    Public localDate = time.ToString(timeFormat)
    Public zipPath As String
    Public sourceDirectoryInfo As String
    Public CleanOutputSelected As Boolean
    Public SelectedPublishLocation As String


End Module
