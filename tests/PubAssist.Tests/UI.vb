Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: TestCollectionOrderer("PubAssist.Tests.LastOrderer", "PubAssist.Tests")>

''' <summary>
''' Runs the program's forms in a test as the program runs them: on one STA thread with its own
''' default form instances, answering the modal windows that they open.
''' </summary>
Friend Module UI

    Friend ReadOnly AppData As String = Application.UserAppDataPath
    Friend ReadOnly Documents As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

    Private ReadOnly Work As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly Thread As Thread = StartThread()

    ''' <summary>
    ''' One STA thread runs every test's forms: Mono's X11 driver keeps serving the clipboard through
    ''' the thread that first opened a window.
    ''' </summary>
    Private Function StartThread() As Thread
        Dim started As New Thread(Sub()
                                      For Each job In Work.GetConsumingEnumerable()
                                          job()
                                      Next
                                  End Sub)
        started.IsBackground = True
        started.SetApartmentState(ApartmentState.STA)
        started.Start()
        Return started
    End Function

    ''' <summary>
    ''' Runs body on the forms' thread and rethrows what it threw; then closes every window and drops
    ''' the program's default form instances, so that the next test starts afresh.
    ''' </summary>
    Sub Run(body As Action)
        Dim failure As Exception = Nothing
        Using finished As New ManualResetEventSlim()
            Work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                 f.Dispose()
                             Next
                             Dim forms = Global.PubAssist.My.MyProject.Forms
                             For Each instance In forms.GetType().GetProperties().Where(Function(p) GetType(Form).IsAssignableFrom(p.PropertyType))
                                 instance.SetValue(forms, Nothing)
                             Next
                             finished.Set()
                         End Try
                     End Sub)
            If Not finished.Wait(TimeSpan.FromSeconds(90)) Then Throw New TimeoutException("The forms did not finish.")
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Runs action; each modal window that opens meanwhile is handed to answer with its message,
    ''' until answer returns a result other than None, which closes it. Returns the messages of the
    ''' message boxes.
    ''' </summary>
    Function Answering(action As Action, answer As Func(Of Form, String, DialogResult)) As List(Of String)
        Dim messages As New List(Of String)
        ' Windows already open belong to an outer Answering.
        Dim answered As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim timer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.Modal AndAlso f.Visible AndAlso answered.Add(f) Then
                                           Dim text = MessageOf(f)
                                           Dim result = answer(f, text)
                                           If result = DialogResult.None Then
                                               answered.Remove(f)
                                           Else
                                               If IsMessageBox(f) Then messages.Add(text)
                                               If f.Visible Then f.DialogResult = result
                                           End If
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return messages
    End Function

    ''' <summary>
    ''' An answer for a modal window of type T: once ready, act on it, then close it. Folder and
    ''' file dialogs choose path; message boxes get yes (when asked) or OK. Mono runs no timer
    ''' inside its own tick, so a window that act opens needs an Answering of its own.
    ''' </summary>
    Function WhenReady(Of T As Form)(ready As Func(Of T, Boolean), act As Action(Of T), Optional path As String = "",
                                     Optional yes As Boolean = True) As Func(Of Form, String, DialogResult)
        Return Function(f, text)
                   Dim form = TryCast(f, T)
                   If form Is Nothing Then Return Choosing(path, yes)(f, text)
                   If Not ready(form) Then Return DialogResult.None
                   act(form)
                   Return DialogResult.Cancel
               End Function
    End Function

    ''' <summary>Folder and file dialogs choose path; message boxes get Yes or No, and OK.</summary>
    Function Choosing(path As String, Optional yes As Boolean = True) As Func(Of Form, String, DialogResult)
        Return Function(f, text)
                   For Each field In f.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance)
                       Dim dialog = field.GetValue(f)
                       If TypeOf dialog Is FolderBrowserDialog Then CType(dialog, FolderBrowserDialog).SelectedPath = path
                       If TypeOf dialog Is FileDialog Then
                           ' Mono's file dialog reads its file name box when its Open button is clicked.
                           Dim fields = dialog.GetType().BaseType
                           CType(fields.GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog), ComboBox).Text = path
                           CType(fields.GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog), Button).PerformClick()
                           Return DialogResult.None
                       End If
                   Next
                   If IsMessageBox(f) AndAlso f.Controls.OfType(Of Button).Any(Function(b) b.Text.Contains("Yes")) Then
                       Return If(yes, DialogResult.Yes, DialogResult.No)
                   End If
                   Return DialogResult.OK
               End Function
    End Function

    Function IsMessageBox(f As Form) As Boolean
        Return f.GetType().Name = "MessageBoxForm"
    End Function

    ''' <summary>Runs action, closing each message box with OK; returns their messages.</summary>
    Function Messages(action As Action) As List(Of String)
        Return Answering(action, Choosing(""))
    End Function

    ''' <summary>The text of a message box, or the caption of another window.</summary>
    Function MessageOf(f As Form) As String
        Dim field = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(field Is Nothing, f.Text, CStr(field.GetValue(f)))
    End Function

    ''' <summary>Pumps messages until done is true or the time runs out.</summary>
    Sub WaitUntil(done As Func(Of Boolean), Optional seconds As Integer = 30)
        Dim until = DateTime.Now.AddSeconds(seconds)
        While Not done() AndAlso DateTime.Now < until
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Assert.True(done(), "Timed out waiting.")
    End Sub

    ''' <summary>Writes profiles.xml with one profile per row of name, source, staging, production.</summary>
    Sub WriteProfiles(ParamArray profiles As String()())
        Directory.CreateDirectory(AppData)
        Dim xml = New XElement("Profiles", From p In profiles Select New XElement("Profile",
            New XElement("Name", p(0)), New XElement("Source", p(1)), New XElement("Staging", p(2)), New XElement("Production", p(3))))
        xml.Save(Path.Combine(AppData, "profiles.xml"))
    End Sub

    ''' <summary>A new empty folder under the temporary folder.</summary>
    Function NewFolder(name As String) As String
        Dim folder = Path.Combine(Path.GetTempPath(), "PubAssistTests", name & "_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>Shows the main form as the program does, with its default instance.</summary>
    Function ShowMain() As PubAssist.frmPubAssist
        Dim main = Global.PubAssist.My.MyProject.Forms.frmPubAssist
        main.Show()
        Return main
    End Function

    ''' <summary>Selects a row of the profiles list as a click does: focused, then selected.</summary>
    Sub SelectProfile(main As PubAssist.frmPubAssist, name As String)
        Dim row = main.lstProfiles1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = name)
        row.Focused = True
        row.Selected = True
    End Sub

    ''' <summary>The profile names in profiles.xml.</summary>
    Function SavedProfiles() As List(Of String)
        Return XDocument.Load(Path.Combine(AppData, "profiles.xml")).Descendants("Name").Select(Function(n) n.Value).ToList()
    End Function
End Module
