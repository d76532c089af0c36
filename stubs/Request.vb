' Stands in for the GData documents client library and its server, keeping each account's
' documents in a folder on this machine (DOCS_STORE).

Imports Google.GData.Client
Imports Google.GData.Documents

Namespace Google.Documents

    Public Class Document
        Private m_title As String

        Public Enum DocumentType
            Unknown
            Document
            Spreadsheet
            Presentation
            PDF
            Folder
        End Enum

        ' Store kinds in the order of DocumentType.
        Friend Shared ReadOnly Kinds As String() = {"file", "document", "spreadsheet", "presentation", "pdf", "folder"}

        Public Sub New()
        End Sub

        Friend Sub New(entry As DocumentEntry)
            Me.DocumentEntry = entry
            Type = Array.IndexOf(Kinds, entry.Kind)
            ResourceId = entry.ResourceId
            Self = entry.Self
            Id = entry.Self
            Updated = entry.Updated
            ETag = entry.Etag
            For Each link As AtomLink In entry.ParentFolders
                ParentFolders.Add(link.AbsoluteUri)
            Next
            Dim info As New FileInfo(entry.AlternateUri.LocalPath)
            ' QuotaBytesUsed is the length of the local content file rather than a figure the
            ' server reports; folders and entries with no file keep 0.
            If Not entry.IsFolder AndAlso info.Exists Then QuotaBytesUsed = info.Length
        End Sub

        Public Property Type As DocumentType
        Public ReadOnly Property ResourceId As String
        Public ReadOnly Property Self As String
        Public ReadOnly Property Updated As DateTime
        Public ReadOnly Property ETag As String
        Public ReadOnly Property ParentFolders As New List(Of String)
        Public ReadOnly Property QuotaBytesUsed As Long
        Public ReadOnly Property Id As String
        Public ReadOnly Property DocumentEntry As DocumentEntry

        Public ReadOnly Property AtomEntry As AtomEntry
            Get
                Return DocumentEntry
            End Get
        End Property

        Public Property Title As String
            Get
                Return If(DocumentEntry Is Nothing, m_title, DocumentEntry.Title.Text)
            End Get
            Set(value As String)
                If DocumentEntry Is Nothing Then m_title = value Else DocumentEntry.Title.Text = value
            End Set
        End Property
    End Class

    Public Class DocumentsRequest
        Inherits FeedRequest(Of DocumentsService)

        Public Sub New(settings As RequestSettings)
            Service = New DocumentsService(settings.Application)
            Service.setUserCredentials(settings.UserName, settings.Password)
        End Sub

        Private Function Wrap(st As Store, e As StoredEntry, listedIn As String) As Document
            Return New Document(New DocumentEntry(st, e, listedIn))
        End Function

        Public Function GetFolders() As Feed(Of Document)
            Dim st As Store = Service.OpenStore()
            Dim feed As New Feed(Of Document)
            For Each e As StoredEntry In st.Load()
                If e.ResourceId.StartsWith("folder:") Then feed.Entries.Add(Wrap(st, e, Nothing))
            Next
            Return feed
        End Function

        ' Each entry remembers the folder it was listed in, for Delete(entry, False).
        Public Function GetFolderContent(folder As Document) As Feed(Of Document)
            Dim st As Store = Service.OpenStore()
            Dim feed As New Feed(Of Document)
            For Each e As StoredEntry In st.Load()
                If e.Parents.Contains(folder.ResourceId) Then feed.Entries.Add(Wrap(st, e, folder.ResourceId))
            Next
            Return feed
        End Function

        Public Function Retrieve(resourceId As String) As Document
            Dim st As Store = Service.OpenStore()
            Dim e As StoredEntry = st.Load().Find(Function(x) x.ResourceId = resourceId)
            If e Is Nothing Then Return Nothing
            Return Wrap(st, e, Nothing)
        End Function

        Public Function CreateDocument(doc As Document) As Document
            Dim st As Store = Service.OpenStore()
            Return Wrap(st, st.Add(Document.Kinds(doc.Type), doc.Title, New Byte() {}), Nothing)
        End Function

        ' The stored bytes; the export format is ignored.
        Public Function Download(doc As Document, exportFormat As String) As Stream
            Dim st As Store = Service.OpenStore()
            Dim path As String = st.ContentPath(st.Find(doc.ResourceId).ResourceId)
            If Not File.Exists(path) Then Return New MemoryStream()
            Return New MemoryStream(File.ReadAllBytes(path))
        End Function

        ' Adds the folder to the document's parents, or with no folder moves it to the top level.
        Public Function MoveDocumentTo(folder As Document, doc As Document) As Document
            Dim st As Store = Service.OpenStore()
            ' A collection that is gone takes no document.
            If folder IsNot Nothing Then st.Find(folder.ResourceId)
            Dim e As StoredEntry = st.Change(doc.ResourceId, Sub(x)
                If folder Is Nothing Then
                    x.Parents.Clear()
                ElseIf Not x.Parents.Contains(folder.ResourceId) Then
                    x.Parents.Add(folder.ResourceId)
                End If
            End Sub)
            Return Wrap(st, e, Nothing)
        End Function

        Public Sub Delete(uri As Uri, etag As String)
            Service.Delete(uri, etag)
        End Sub
    End Class

End Namespace
