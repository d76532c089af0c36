Imports System.Reflection
Imports System.Threading
Imports Google.Documents
Imports Google.GData.Client

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests' window work on one STA thread, answers the modal windows it opens, and makes
''' the store a test starts from.
''' </summary>
Public Module TestHost

    Public Const UserName As String = "tester@example.com"

    Private uiThread As Thread
    Private marshal As Control
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly answered As New HashSet(Of Form)
    Private waitingSince As Date = Date.MaxValue
    Private answerTimer As System.Windows.Forms.Timer

    ''' <summary>The text of each message box and the title of each other window answered, in order.</summary>
    Public ReadOnly Shown As New List(Of String)

    ''' <summary>
    ''' Runs action on the UI thread and waits for it; what it throws is thrown here.
    ''' </summary>
    Public Sub OnUi(ByVal action As Action)
        If uiThread Is Nothing Then StartUiThread()
        Dim failure As Exception = Nothing
        marshal.Invoke(New MethodInvoker(Sub()
                                              Try
                                                  action()
                                              Catch ex As Exception
                                                  failure = ex
                                              End Try
                                          End Sub))
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub StartUiThread()
        Dim ready As New ManualResetEvent(False)
        uiThread = New Thread(Sub()
                                  marshal = New Control()
                                  marshal.CreateControl()
                                  answerTimer = New System.Windows.Forms.Timer With {.Interval = 50}
                                  AddHandler answerTimer.Tick, AddressOf AnswerModalWindow
                                  answerTimer.Start()
                                  ready.Set()
                                  Do
                                      Application.Run()
                                  Loop
                              End Sub)
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        ready.WaitOne()
    End Sub

    ''' <summary>
    ''' Queues the answers to the next modal windows, in the order they open. A window that opens
    ''' with no answer left is cancelled after five seconds and noted as unanswered.
    ''' </summary>
    Public Sub Answer(ByVal ParamArray handlers As Action(Of Form)())
        For Each handler As Action(Of Form) In handlers
            answers.Enqueue(handler)
        Next
    End Sub

    Private Sub AnswerModalWindow(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Modal AndAlso f.Visible AndAlso Not answered.Contains(f) Then
                If answers.Count = 0 Then
                    If waitingSince = Date.MaxValue Then waitingSince = Now
                    If (Now - waitingSince).TotalSeconds < 5 Then Return
                    Shown.Add("UNANSWERED: " & TextOf(f))
                    answered.Add(f)
                    f.DialogResult = DialogResult.Cancel
                Else
                    answered.Add(f)
                    Shown.Add(TextOf(f))
                    ' Run after this tick, so that a window the answer opens is answered too.
                    Dim handler As Action(Of Form) = answers.Dequeue()
                    marshal.BeginInvoke(New MethodInvoker(Sub() handler(f)))
                End If
                ' Mono shows a reused window (a file dialog) again: it is answered anew once it is shown again.
                AddHandler f.VisibleChanged, Sub() If Not f.Visible Then answered.Remove(f)
                waitingSince = Date.MaxValue
                Return
            End If
        Next
    End Sub

    ''' <summary>A message box's text, or another window's title.</summary>
    Public Function TextOf(ByVal f As Form) As String
        Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If field IsNot Nothing Then Return CStr(field.GetValue(f))
        Return f.Text
    End Function

    ''' <summary>Closes the window with the given result, as its button would.</summary>
    Public Function Reply(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f As Form) f.DialogResult = result
    End Function

    ''' <summary>Answers a file dialog with the given path, as if typed and confirmed.</summary>
    Public Function ChooseFile(ByVal path As String) As Action(Of Form)
        Return Sub(f As Form)
                   Dim dialog As Object = Field(Of Object)(f, "owner")
                   Field(Of ComboBox)(dialog, "fileNameComboBox").Text = path
                   Field(Of Button)(dialog, "openSaveButton").PerformClick()
               End Sub
    End Function

    ''' <summary>A field of obj, public or not (a WithEvents field is a property).</summary>
    Public Function Field(Of T)(ByVal obj As Object, ByVal name As String) As T
        Const all As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance
        Dim type As Type = obj.GetType()
        Do
            Dim member As PropertyInfo = type.GetProperty(name, all)
            If member IsNot Nothing Then Return CType(member.GetValue(obj), T)
            Dim info As FieldInfo = type.GetField(name, all)
            If info IsNot Nothing Then Return CType(info.GetValue(obj), T)
            type = type.BaseType
        Loop
    End Function

    ''' <summary>Calls a method of obj, public or not, as its event would.</summary>
    Public Function Invoke(ByVal obj As Object, ByVal name As String, ByVal ParamArray args As Object()) As Object
        Return obj.GetType().GetMethod(name, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(obj, args)
    End Function

    ''' <summary>
    ''' Gives the test an empty store and settings of its own, signed in as UserName.
    ''' </summary>
    Public Function NewStore() As DocumentsRequest
        Dim folder As String = Path.Combine(Path.GetTempPath(), "gExplore-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Environment.SetEnvironmentVariable("DOCS_STORE", folder)
        Try
            DeleteSetting("gExplore")
        Catch ex As ArgumentException
        End Try
        SettingsStore.SetShowWelcome(False)
        SettingsStore.SetLastCheckDate(Now)
        Shown.Clear()
        answers.Clear()
        Return New DocumentsRequest(New RequestSettings("gExplore", UserName, "secret"))
    End Function

    ''' <summary>A new collection in the store, inside parent when given.</summary>
    Public Function AddFolder(ByVal store As DocumentsRequest, ByVal title As String, Optional ByVal parent As Document = Nothing) As Document
        Dim folder As Document = store.CreateDocument(New Document With {.Title = title, .Type = Document.DocumentType.Folder})
        If parent Is Nothing Then Return folder
        Return store.MoveDocumentTo(parent, folder)
    End Function

    ''' <summary>A new file in the store with the given text, inside folder when given.</summary>
    Public Function AddFile(ByVal store As DocumentsRequest, ByVal title As String, ByVal text As String, Optional ByVal folder As Document = Nothing) As Document
        Dim local As String = Path.Combine(Path.GetTempPath(), "gExplore-tests", Guid.NewGuid().ToString("N") & "-" & title.Replace("/"c, "-"c))
        File.WriteAllText(local, text)
        Dim entry As Google.GData.Documents.DocumentEntry = store.Service.UploadDocument(local, title)
        Dim doc As Document = store.Retrieve(entry.ResourceId)
        If folder Is Nothing Then Return doc
        Return store.MoveDocumentTo(folder, doc)
    End Function

    ''' <summary>The main window's collections tree.</summary>
    Public Function Tree(ByVal form As MainForm) As TreeView
        Return Field(Of TreeView)(form, "FileTree")
    End Function

    ''' <summary>The main window's file list.</summary>
    Public Function List(ByVal form As MainForm) As ListView
        Return Field(Of ListView)(form, "ItemList")
    End Function

    ''' <summary>The main window over the test's store, shown as the start shows it.</summary>
    Public Function OpenMainForm() As MainForm
        Dim form As New MainForm(New DocumentsClient(UserName, "secret"))
        form.Show()
        Application.DoEvents()
        Return form
    End Function

End Module
